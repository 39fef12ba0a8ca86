' Turns loosely typed filter values, mostly raw strings, into criteria on the query object that
' the class inherits from GalriVik.BaseQueryHelper, with one block of SetWhere methods per column.
' Most methods first drop Nothing, empty or whitespace-only input, and the numeric and date
' methods also drop text that IsNumeric or IsDate rejects, so a caller can forward every search
' field as it stands and only the filled-in, parseable ones become criteria. Numeric id columns
' are sent as "Decimal" and text columns as "String" with equals, contains, starts-with, ends-with
' and an option-code dispatcher. The two date columns add range and truncated-date forms that fill
' in a DataQueryCriteria by hand instead of calling AddCriteria. The class declares no fields of
' its own; each call adds to the query held by the base class, so criteria pile up across calls
' and no method here removes one.
Imports GalriVik
''' <summary>
''' Every member writes to the inherited query: almost all through m_DataQuery, and
''' SetWhere_Ref_Sale_Pay_CD_NOT_IN through the DataQuery member. Build the filter by calling
''' several SetWhere methods on the same instance before the query runs.
''' </summary>
Public Class RefAccountingPayCodesQueryHelper
    Inherits GalriVik.BaseQueryHelper



#Region "Business Generated Change this part to Sale Item"

    ''' <summary>
    ''' Ref_Accounting_PayCodes_ID = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Accounting_PayCodes_ID_Equals(ByVal value As String)
        ' The Nothing check has to come first, because calling Trim on a Nothing string throws a
        ' NullReferenceException; nesting the Ifs gives the same short-circuit order as AndAlso.
        If Not value Is Nothing Then
            ' Whitespace-only input such as "   " is rejected here, but the value is not trimmed,
            ' so " 7" reaches the numeric test with its leading space.
            If value.Trim <> String.Empty Then
                ' AndAlso makes sure CDbl only runs on text that IsNumeric accepted, so it cannot
                ' throw on "abc". A value of zero in any spelling ("0", "0.0", " 0 ") adds no
                ' criterion, so this method can never filter for an id equal to zero; "15" passes
                ' both tests and becomes 15D.
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    ' CDec turns the text into a Decimal so the value matches the "Decimal" type
                    ' name passed with it; "15" and "15.0" both give the same criterion.
                    Me.m_DataQuery.AddCriteria("Ref_Accounting_PayCodes_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Ref_Accounting_PayCodes_ID > 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Accounting_PayCodes_ID_GreaterThan(ByVal value As String)
        ' Same Nothing and blank guard as the Equals variant, so Nothing, "" and "  " add nothing.
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Unlike the Equals variant there is no zero test, so "0" is accepted and asks for
                ' ids greater than zero.
                If IsNumeric(value) Then
                    ' The original string is passed rather than a converted number, for example "
                    ' 5 " with its spaces, and only the "Decimal" type name says how it is to be
                    ' read.
                    Me.m_DataQuery.AddCriteria("Ref_Accounting_PayCodes_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Ref_Accounting_PayCodes_ID is null
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Accounting_PayCodes_ID_IsNull()
        ' Takes no input and has no guard, so every call adds one IS NULL test on the column;
        ' String.Empty fills the value slot because the operator needs no operand.
        Me.m_DataQuery.AddCriteria("Ref_Accounting_PayCodes_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub

#End Region



    ''' <summary>
    ''' Adds a NOT IN test on Ref_Sale_Pay_CD against a fixed list of codes. Blank entries are
    ''' dropped first; an argument that is Nothing or empty adds nothing at all.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_NOT_IN(cds As List(Of String))
        ' AndAlso keeps Count from being read on a Nothing list; with no entries the method
        ' returns without touching the query.
        If cds IsNot Nothing AndAlso cds.Count > 0 Then
            ' A new list is built so the caller's list is never modified; entries keep their
            ' original order and duplicates are kept.
            Dim CdList As New List(Of String)
            For Each cd In cds
                ' IsNullOrWhiteSpace drops Nothing, "" and "  " entries. If every entry is blank,
                ' CdList ends up empty and the criterion below is still created with an empty
                ' list, for example when the input is {"", " "}.
                If Not String.IsNullOrWhiteSpace(cd) Then
                    CdList.Add(cd)
                End If
            Next

            ' Fields are set on the object that NewQueryCriteria returns, with no separate
            ' AddCriteria call, the same pattern the date range methods below use; this method
            ' reaches it through DataQuery, not m_DataQuery.
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Ref_Sale_Pay_CD"
            ' NotInQuery takes its values from the list below instead of from a single value
            ' field, so crit.value is left unset.
            crit.op = dataqueryops.NotInQuery
            ' The filtered list object itself is assigned, so later changes to CdList would show
            ' in the criterion; nothing here changes it after this line.
            crit.StaticInValues = CdList
            ' The condition is set to _And explicitly, so this test is combined with the other
            ' criteria by AND.
            crit.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        End If
    End Sub



#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Ref Sale Pay CD = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        ' Nothing is tested before Trim for the same reason as in the numeric methods; any
        ' non-blank text, even "  x", is accepted without further checks.
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Plain equals on the untrimmed value, with no fifth argument, unlike the
                ' Contains, StartsWith, EndsWith and EqualsNoCase variants, which all pass True.
                Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Ref Sale Pay CD Contains 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' The pattern text is passed as given; the extra True argument is what separates
                ' these string variants from the plain Equals form.
                Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Ref Sale Pay CD StartsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Same guard and extra True argument as Contains; only the operator differs.
                Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Ref Sale Pay CD EndsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Same guard and extra True argument as Contains; only the operator differs.
                Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Ref Sale Pay CD EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Same operator as SetWhere_Ref_Sale_Pay_CD_Equals; the only difference is the
                ' trailing True argument to AddCriteria.
                Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Ref Sale Pay CD (Default is Equals)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Picks the operator from a short code: "C" contains, "E" or empty equals, "SW"
                ' starts with, "EW" ends with, "ENC" equals with True. Any other code, such as
                ' "X", adds no criterion, and nothing reports that.
                Select Case QueryOption
                    Case "C"
                        Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
                    ' A Nothing QueryOption also lands here, because Visual Basic compares a
                    ' Nothing string as equal to String.Empty; so SetWhere_Ref_Sale_Pay_CD("A",
                    ' Nothing) behaves like the Equals method.
                    Case "E", String.Empty
                        Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
                    Case "SW"
                        Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Case "EW"
                        Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    ' Only "ENC" reaches this branch. An empty option has already matched the "E"
                    ' case above, because Select Case runs the first Case that matches.
                    Case "ENC", String.Empty
                        Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Ref Sale Pay CD Is Null 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        ' No input and no guard; each call adds an IS NULL test on Ref_Sale_Pay_CD.
        Me.m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

#End Region



#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Store ID = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Same numeric rule as the Ref_Accounting_PayCodes_ID block: Store_ID zero is
                ' never matched by equality, and "42" becomes the Decimal 42.
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Store ID >
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Zero and negative numbers such as "-1" pass IsNumeric and are accepted here,
                ' unlike the Equals variant's zero test.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Store_ID is null
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_IsNull()
        ' Adds an IS NULL test on Store_ID on every call, with String.Empty in the value slot.
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub

#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Equality on Accounting_Item_ID. Nothing, blank, non-numeric and zero input add nothing; "8"
    ''' becomes 8D.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    Me.m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Accounting_Item_ID; numeric text is passed through as a string, and "0" is
    ''' accepted.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' No-argument IS NULL test on Accounting_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Equality on Accounting_Dept_ID with the same rules: Nothing, blank, non-numeric or zero
    ''' input is ignored.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    Me.m_DataQuery.AddCriteria("Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Accounting_Dept_ID; the raw numeric string is forwarded with the "Decimal"
    ''' type name.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Accounting_Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' No-argument IS NULL test on Accounting_Dept_ID.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Creat DT = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' IsDate and CDate both parse with the current culture's date rules, so the same
                ' text can be accepted or read differently on machines with other regional
                ' settings; text that does not parse adds nothing.
                If IsDate(value) Then
                    ' The parsed value keeps any time part it had, and this form leaves TruncDate
                    ' alone, so whether only the day is compared depends on the caller using
                    ' SetWhere_Creat_DT_DateTrunc instead.
                    Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Creat DT between range
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        'by default use trunc whenever possible
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Where Creat DT between range with control over use of Trunc
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is guarded against Nothing. A Nothing EndValue is still safe, because
        ' IsDate(Nothing) returns False and control moves to the single-date branch.
        If Not StartValue Is Nothing Then
            If StartValue.Trim <> String.Empty Then
                ' Both ends must parse for a Between test. No check orders them, so a start later
                ' than the end is passed as given.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    ' The criterion is filled in field by field on the object from
                    ' NewQueryCriteria, with no AddCriteria call.
                    Dim crit As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "Creat_DT"
                    crit.value = CDate(StartValue)
                    crit.Endvalue = CDate(EndValue)
                    crit.op = GalriVik.DataqueryOps.Between
                    ' TruncDate comes from the caller; the two-argument overload always passes
                    ' True.
                    crit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim crit As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "Creat_DT"
                    crit.value = CDate(StartValue)
                    crit.op = GalriVik.DataqueryOps._Equals
                    crit.TruncDate = TruncDateField
                    ' This branch sets DataType to "DateTime", which the Between branch above does
                    ' not set.
                    crit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creat DT On Date value must have TRUNC sql command
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' Nothing, blank or unparseable input adds nothing.
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                If IsDate(value) Then
                    ' Builds the same criterion as the single-date fallback in
                    ' SetWhere_Creat_DT_Range, except that TruncDate is always True here instead
                    ' of coming from a parameter.
                    Dim crit As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "Creat_DT"
                    crit.value = CDate(value)
                    crit.op = GalriVik.DataqueryOps._Equals
                    crit.TruncDate = True
                    crit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Creat DT >
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' The parameter is a DateTime rather than a string, so there is no parse step and nothing
        ' is filtered out; passing Nothing gives DateTime.MinValue, and a criterion is always
        ' added.
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Creat DT is null
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' Adds an IS NULL test on Creat_DT on every call.
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Creat By = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Creat_BY; accepts any non-blank text and passes it untrimmed.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Creat By Contains 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Contains on Creat_BY with the extra True argument shared by the pattern
                ' variants.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Creat By StartsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' StartsWith on Creat_BY with the same guard and extra True argument.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Creat By EndsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' EndsWith on Creat_BY with the same guard and extra True argument.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Creat By EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Same equality operator as the Equals variant, with True added as the fifth
                ' argument.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Creat By (Default is Equals)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Same code table as the other dispatchers: "C", "E" or empty (including Nothing),
                ' "SW", "EW" and "ENC"; unrecognised codes add nothing.
                Select Case QueryOption
                    Case "C"
                        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Case "E", String.Empty
                        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
                    Case "SW"
                        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Case "EW"
                        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    ' Reached only by "ENC", since the empty option matches the "E" case first.
                    Case "ENC", String.Empty
                        Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Creat By Is Null 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' No-argument IS NULL test on Creat_BY.
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Mod DT = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Culture-dependent IsDate check as for Creat_DT; unparseable text is dropped and
                ' nothing is added.
                If IsDate(value) Then
                    ' Any time part stays in the value; for day-only matching the DateTrunc
                    ' variant sets TruncDate.
                    Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Mod DT between range
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        'by default use trunc whenever possible
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Where Mod DT between range with control over use of Trunc
    ''' </summary>
    ''' <param name="StartValue"></param>
    ''' <param name="EndValue"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' As in the Creat_DT range, only the start must be present; an end that is Nothing or not
        ' a date turns the call into equality on the start.
        If Not StartValue Is Nothing Then
            If StartValue.Trim <> String.Empty Then
                ' Between with both parsed ends and TruncDate from the caller; the ends are used
                ' in the order given.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim crit As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "Mod_DT"
                    crit.value = CDate(StartValue)
                    crit.Endvalue = CDate(EndValue)
                    crit.op = GalriVik.DataqueryOps.Between
                    crit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim crit As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "Mod_DT"
                    crit.value = CDate(StartValue)
                    crit.op = GalriVik.DataqueryOps._Equals
                    crit.TruncDate = TruncDateField
                    crit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mod DT On Date value must have TRUNC sql command
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Equality on Mod_DT with TruncDate forced to True; invalid or blank text adds nothing.
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                If IsDate(value) Then
                    Dim crit As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                    crit.colname = "Mod_DT"
                    crit.value = CDate(value)
                    crit.op = GalriVik.DataqueryOps._Equals
                    crit.TruncDate = True
                    crit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mod DT >
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' No parsing and no guard; the DateTime is passed as given, DateTime.MinValue included.
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Mod DT is null
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Adds an IS NULL test on Mod_DT on every call.
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Mod By = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Mod_BY; only Nothing and whitespace-only values are skipped.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Mod By Contains 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Contains on Mod_BY with the extra True argument.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Mod By StartsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' StartsWith on Mod_BY with the extra True argument.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Mod By EndsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' EndsWith on Mod_BY with the extra True argument.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Mod By EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Mod_BY that differs from the Equals variant only by the trailing
                ' True.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Mod By (Default is Equals)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' "E", "" and Nothing all give plain equality; "ENC" gives equality with True;
                ' codes outside the table add nothing.
                Select Case QueryOption
                    Case "C"
                        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Case "E", String.Empty
                        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
                    Case "SW"
                        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Case "EW"
                        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Case "ENC", String.Empty
                        Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Mod By Is Null 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        ' No-argument IS NULL test on Mod_BY.
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Activ YN = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Activ_YN is treated as free text: any non-blank string, not just a fixed set of
                ' values, becomes an equality test.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Activ YN Contains 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Contains on Activ_YN with the extra True argument.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Activ YN StartsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' StartsWith on Activ_YN with the extra True argument.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Activ YN EndsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' EndsWith on Activ_YN with the extra True argument.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Activ YN EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Activ_YN with True as the fifth argument.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Activ YN (Default is Equals)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Dispatches on the same codes as the other string columns; an unknown code
                ' silently adds nothing.
                Select Case QueryOption
                    Case "C"
                        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Case "E", String.Empty
                        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
                    Case "SW"
                        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Case "EW"
                        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Case "ENC", String.Empty
                        Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Activ YN Is Null 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' No-argument IS NULL test on Activ_YN.
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub

#End Region

#Region "Business Generated Change this part to Sale Item"
    Public Sub SetWhere_Accounting_Account_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Accounting_Account_ID follows the numeric id rules: zero and non-numeric text
                ' are ignored, and "300" becomes 300D.
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    Me.m_DataQuery.AddCriteria("Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Any numeric text, zero included, becomes a greater-than test carrying the
                ' original string.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Accounting_Account_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Accounting_Account_ID_IsNull()
        ' No-argument IS NULL test on Accounting_Account_ID.
        Me.m_DataQuery.AddCriteria("Accounting_Account_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Cust_ID equality with the same rules: zero and non-numeric input are dropped
                ' before CDec runs.
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    Me.m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Cust_ID greater-than; "0" is accepted here even though the Equals variant
                ' rejects it.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Cust_ID_IsNull()
        ' No-argument IS NULL test on Cust_ID.
        Me.m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Vendor_ID equality: "0", "", "  " and "abc" all add nothing, and "12" becomes
                ' 12D.
                If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                    Me.m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Vendor_ID greater-than, with the raw numeric string forwarded.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNull()
        ' No-argument IS NULL test on Vendor_ID.
        Me.m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Accounting Account TX = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Account_TX_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Accounting_Account_TX; the text is neither trimmed nor checked
                ' beyond being non-blank.
                Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting Account TX Contains 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Account_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Contains on Accounting_Account_TX with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting Account TX StartsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Account_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' StartsWith on Accounting_Account_TX with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Accounting Account TX EndsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Account_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' EndsWith on Accounting_Account_TX with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Accounting Account TX EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Account_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Accounting_Account_TX with True as the fifth argument.
                Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Accounting Account TX (Default is Equals)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Same option codes as the other dispatchers; Nothing or "" gives plain equality.
                Select Case QueryOption
                    Case "C"
                        Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Case "E", String.Empty
                        Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", GalriVik.DataqueryOps._Equals)
                    Case "SW"
                        Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Case "EW"
                        Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Case "ENC", String.Empty
                        Me.m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting Account TX Is Null 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Account_TX_IsNull()
        ' No-argument IS NULL test on Accounting_Account_TX.
        Me.m_DataQuery.AddCriteria("Accounting_Account_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Accounting Item TX = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Item_TX_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Accounting_Item_TX with no check beyond being non-blank.
                Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting Item TX Contains 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Item_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Contains on Accounting_Item_TX with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting Item TX StartsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Item_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' StartsWith on Accounting_Item_TX with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Accounting Item TX EndsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Item_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' EndsWith on Accounting_Item_TX with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Accounting Item TX EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Item_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Accounting_Item_TX with True as the fifth argument.
                Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Accounting Item TX (Default is Equals)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Item_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Codes "C", "E", "SW", "EW" and "ENC" choose the operator; anything else adds
                ' nothing.
                Select Case QueryOption
                    Case "C"
                        Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Case "E", String.Empty
                        Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", GalriVik.DataqueryOps._Equals)
                    Case "SW"
                        Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Case "EW"
                        Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Case "ENC", String.Empty
                        Me.m_DataQuery.AddCriteria("Accounting_Item_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting Item TX Is Null 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Item_TX_IsNull()
        ' No-argument IS NULL test on Accounting_Item_TX.
        Me.m_DataQuery.AddCriteria("Accounting_Item_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Accounting List TX = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_List_TX_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Accounting_List_TX for any non-blank value.
                Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting List TX Contains 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_List_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Contains on Accounting_List_TX with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting List TX StartsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_List_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' StartsWith on Accounting_List_TX with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Accounting List TX EndsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_List_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' EndsWith on Accounting_List_TX with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Accounting List TX EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_List_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Accounting_List_TX with True as the fifth argument.
                Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Accounting List TX (Default is Equals)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_List_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Same code table; "ENC" is the only way to reach the last branch.
                Select Case QueryOption
                    Case "C"
                        Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Case "E", String.Empty
                        Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals)
                    Case "SW"
                        Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Case "EW"
                        Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Case "ENC", String.Empty
                        Me.m_DataQuery.AddCriteria("Accounting_List_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting List TX Is Null 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_List_TX_IsNull()
        ' No-argument IS NULL test on Accounting_List_TX.
        Me.m_DataQuery.AddCriteria("Accounting_List_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

#Region "Business Generated Change this part to Sale Item"
    ''' <summary>
    ''' Where Accounting Link ID = 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Unlike the other _ID columns, Accounting_Link_ID is sent as "String" with no
                ' IsNumeric or zero check, so "0" and "A1" both become equality criteria.
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting Link ID Contains 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Because the column is handled as text, it also gets the Contains, StartsWith and
                ' EndsWith forms that the numeric id columns lack.
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting Link ID StartsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' StartsWith on Accounting_Link_ID with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Accounting Link ID EndsWith 
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' EndsWith on Accounting_Link_ID with the extra True argument.
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where Accounting Link ID EqualsNoCase
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Equality on Accounting_Link_ID with True as the fifth argument.
                Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Where Accounting Link ID (Default is Equals)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If value.Trim <> String.Empty Then
                ' Dispatches on the same option codes as the text columns; Nothing or "" gives
                ' plain equality.
                Select Case QueryOption
                    Case "C"
                        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.Contains, True)
                    Case "E", String.Empty
                        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
                    Case "SW"
                        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                    Case "EW"
                        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                    Case "ENC", String.Empty
                        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
                End Select
            End If
        End If
    End Sub


    ''' <summary>
    ''' Where Accounting Link ID Is Null 
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        ' IS NULL test on Accounting_Link_ID, with "String" as the type name, unlike the "Decimal"
        ' used for the numeric id columns.
        Me.m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)
    End Sub
#End Region

End Class
