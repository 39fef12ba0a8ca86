''' <summary>
''' Builds up filter conditions for a query over a table with code, name, flag, audit, date and
''' numeric ID columns, by adding criteria to the query object inherited from
''' GalriVik.BaseQueryHelper. Each public method targets one column and one operator, and either
''' calls AddCriteria with a column name, value, type tag and operator, or obtains a criterion from
''' NewQueryCriteria and fills its fields directly when it needs IN lists, ranges or date
''' truncation. Text inputs are validated first, so blank text, non-dates and non-numbers are
''' ignored and leave the query unfiltered on that column. Criteria accumulate across calls, and the
''' class keeps no state of its own. Every column region follows the same pattern, so a change to
''' one operator usually has to be repeated in each region.
''' </summary>
Public Class RefPymtQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Does no setup of its own; a new helper starts with only what the base class provides.
    ''' </summary>
    Public Sub New()
    End Sub

#Region "Ref_Sale_Pay_CD"
    ''' <summary>
    ''' Adds an exact-match condition. The Nothing test has to come first: AndAlso short-circuits,
    ''' and value.Trim on Nothing would throw. Blank or whitespace-only text adds nothing, so an
    ''' unfilled search field leaves the query unfiltered. Only the test is trimmed, so " A1 " is
    ''' stored with its spaces.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Rejects Nothing and whitespace-only input with IsNullOrWhiteSpace rather than Trim, with the
    ''' same effect. A non-blank value adds a not-equal condition without the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Substring match. Like the StartsWith, EndsWith and EqualsNoCase methods, it passes True as a
    ''' fifth argument to AddCriteria, which the plain Equals and NotEquals calls leave out.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the raw value. No wildcard characters are added here; the operator alone
    ''' tells the query object what kind of match to build.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match, guarded like the other text filters, so blank input does nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same operator as the Equals method. The only difference is the trailing True
    ''' argument, so the two add different criteria for the same text.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" contains, "E" exact, "SW" starts-with, "EW"
    ''' ends-with, "ENC" equals with the True flag. Visual Basic string comparison treats Nothing as
    ''' equal to String.Empty, so a Nothing or empty code takes the "E" branch. Any other code, such
    ''' as "X", matches no branch, and the call adds nothing without an error.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The branches are tested in order and only the first match runs, so each call adds at
            ' most one condition.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds an IN condition over the given codes. The list must not be Nothing, because Count is
    ''' read without a check. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' Built through the NewQueryCriteria factory and filled field by field, because an IN
            ' condition needs StaticInValues, which the AddCriteria calls in this class never set.
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Ref_Sale_Pay_CD"
            c.op = GalriVik.DataqueryOps.InQuery
            ' Entries are used as given: they are not trimmed, and blank or duplicate entries are
            ' not removed here.
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so every call adds a condition. String.Empty only fills the value slot,
    ''' since a null test compares against no value.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of the IsNull method, with the same empty placeholder value. Like it, every call
    ''' adds a condition.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Name_TX"
    ''' <summary>
    ''' Exact match on Name_TX. Nothing, empty and whitespace-only input are ignored, so the filter
    ''' is optional for the caller.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on Name_TX. For example, " " adds nothing, while "ABC" adds a condition excluding
    ''' "ABC".
    ''' </summary>
    Public Sub SetWhere_Name_TX_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains match. The value keeps any leading or trailing spaces, because only the guard trims
    ''' it.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix condition on the untrimmed value, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix condition on the untrimmed value, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match that carries the True flag, unlike SetWhere_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other dispatchers. For example, ("AB", "SW") adds a
    ''' starts-with condition on "AB", while ("AB", "Z") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value guard runs before the code is looked at, so a blank value adds nothing
            ' whatever the code.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Name_TX. The list must not be Nothing, and an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Name_TX"
            c.op = GalriVik.DataqueryOps.InQuery
            ' The IN set can hold duplicates or blanks if the caller supplies them; nothing here
            ' filters them out.
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test. The empty string only fills the value parameter.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test, with the same placeholder.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Reg_Bal_Card_Pymt_YN"
    ''' <summary>
    ''' Exact match on this flag column. Any non-blank text is accepted, not just Y or N.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on the flag. For example, "Y" adds a condition excluding the stored value "Y";
    ''' blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the raw text, guarded like every other string filter here.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Fixed-value shortcut. Every call adds an exact "Y" condition without the True flag, and
    ''' there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_Is_Y()
        m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", "Y", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Same as Is_Y but for "N". Calling both adds two separate equality conditions on the column.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_Is_N()
        m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", "N", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Prefix match with the True flag; blank input does nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match with the True flag; blank input does nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag, in contrast to the plain Equals method and the Is_Y and Is_N
    ''' shortcuts.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher using the shared code table. ("N", "E") adds exactly the same criterion as
    ''' SetWhere_Reg_Bal_Card_Pymt_YN_Is_N, and so does ("N", Nothing).
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition. A list such as {"Y", "N"} is passed through unchanged; the list must not be
    ''' Nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Reg_Bal_Card_Pymt_YN"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test with a placeholder empty value; it always adds a condition.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test; it always adds a condition.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Creat_DT"
    ''' <summary>
    ''' Exact match on Creat_DT. IsDate is checked before CDate, so text that is not a date, such as
    ''' "abc", is ignored instead of raising. Both follow the current culture's date rules, so the
    ''' same text can parse differently on differently configured machines.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on a parsed date. Blank or non-date text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Range filter with TruncDateField set to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' The start value decides everything. A blank or Nothing start adds nothing, even if the end
    ''' is a valid date. If both parse, a Between condition spans them. If only the start parses,
    ''' the method falls back to equality on the start date; this covers an end that is blank,
    ''' Nothing or invalid, since IsDate returns False for all three. A start that is non-blank but
    ''' not a date adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The two dates are not compared or swapped, so an end earlier than the start is
            ' passed through in that order.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Built through the factory because Between needs both value and Endvalue, and the
                ' AddCriteria calls in this class never supply both.
                Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = GalriVik.DataqueryOps.Between
                ' Taken from the caller unchanged; the two-argument overload always passes True.
                c.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Creat_DT"
                c.value = CDate(StartValue)
                c.op = GalriVik.DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like the range fallback, but with TruncDate forced to True: one parsed date, the equality
    ''' operator and the "DateTime" type. Blank or invalid text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Creat_DT"
            c.value = CDate(value)
            c.op = GalriVik.DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes an already typed Date, so there is no parsing or blank check, and every call adds a
    ''' greater-than condition.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than on a typed Date. Combined with GreaterThan, it bounds the column on both sides
    ''' without the Between operator.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test. The empty string is only a placeholder, and the "DateTime" tag matches this
    ''' column's other filters.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test with the same placeholder and tag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Creat_BY"
    ''' <summary>
    ''' Exact match on Creat_BY. Blank input is ignored, and the untrimmed value is stored.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on Creat_BY. Whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Creat_BY with the True flag, unlike the Equals method.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Shared code dispatch. ("ab", "C") adds a contains condition, ("ab", "E") an exact one, and
    ''' an unrecognised code adds none.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Creat_BY. The list must not be Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Creat_BY"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Always adds a null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Always adds a not-null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Mod_DT"
    ''' <summary>
    ''' Exact match on Mod_DT, parsed with CDate only after IsDate accepts the text, so invalid
    ''' input is skipped quietly.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on a parsed Mod_DT. Both the blank guard and the IsDate guard must pass.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Range on Mod_DT with TruncDateField set to True, as in the Creat_DT version.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub


    ''' <summary>
    ''' Same rules as the Creat_DT range. A valid start plus a valid end gives Between. A valid
    ''' start with a blank, Nothing or invalid end gives equality on the start. A blank or non-date
    ''' start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The order of the ends is kept as given; nothing checks that the start precedes the
            ' end.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = GalriVik.DataqueryOps.Between
                c.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                c.colname = "Mod_DT"
                c.value = CDate(StartValue)
                c.op = GalriVik.DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Single-date equality on Mod_DT with TruncDate always True. Invalid text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim c As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            c.colname = "Mod_DT"
            c.value = CDate(value)
            c.op = GalriVik.DataqueryOps._Equals
            c.TruncDate = True
            c.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Typed Date input with no validation; every call adds a greater-than condition.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Typed Date input with no validation; every call adds a less-than condition.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on Mod_DT using the "DateTime" tag and an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Mod_DT using the same tag and placeholder.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Mod_BY"
    ''' <summary>
    ''' Exact match on Mod_BY. Nothing or blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on Mod_BY, guarded by IsNullOrWhiteSpace.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts-with match on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Mod_BY that adds the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven filter on Mod_BY. A Nothing or empty code means "E", and an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Mod_BY. The list must not be Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Mod_BY"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional not-null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Activ_YN"
    ''' <summary>
    ''' Exact match on Activ_YN. Any non-blank text is accepted as the value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on Activ_YN. For example, "N" adds a condition excluding "N".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Shortcut with no input: every call adds Activ_YN equal to "Y".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Is_Y()
        m_DataQuery.AddCriteria("Activ_YN", "Y", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Shortcut with no input: every call adds Activ_YN equal to "N".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Is_N()
        m_DataQuery.AddCriteria("Activ_YN", "N", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Prefix match on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch on Activ_YN. ("Y", "E") adds the same criterion as SetWhere_Activ_YN_Is_Y.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Activ_YN; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Activ_YN"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN; every call adds it.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Activ_YN; every call adds it.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Accounting_Item_ID"
    ''' <summary>
    ''' Exact match on the numeric ID. The text must be non-blank, pass IsNumeric and be non-zero.
    ''' "42" adds an equality on 42 as a Decimal, while "0" or "0.00" adds nothing, so zero behaves
    ''' as "no filter". CDbl is used only for the zero test; the stored value comes from CDec.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals method, zero is accepted here: "0" adds a not-equal-to-zero condition.
    ''' Non-numeric text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Numeric text is checked with IsNumeric, but the original string is passed with the "Decimal"
    ''' tag rather than a converted number. "15" therefore reaches AddCriteria as the text "15".
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Typed Decimal input with no validation, so zero and negative values are accepted.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThanOrEqualTo(value As Decimal)
        m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Typed Decimal less-than. Every call adds a condition, including for zero.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_LessThan(value As Decimal)
        m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Typed Decimal less-than-or-equal. Every call adds a condition.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_LessThanOrEqualTo(value As Decimal)
        m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", GalriVik.DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' Forwards a List(Of String) to the generic In method with T = String. Unlike the other
    ''' IN_List methods, a Nothing list adds nothing here rather than reaching a Count call.
    ''' </summary>
    <Obsolete("Use SetWhere_Accounting_Item_ID_In instead", False)> _
    Public Sub SetWhere_Accounting_Item_ID_IN_List(values As List(Of String))
        Me.SetWhere_Accounting_Item_ID_In(values)
    End Sub

    ''' <summary>
    ''' Accepts any element type. A Nothing or empty sequence adds nothing. The sequence is
    ''' enumerated twice, once by Any and once by the loop, so a lazily computed sequence runs its
    ''' source twice.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_In(Of T)(values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Accounting_Item_ID"
            c.op = GalriVik.DataqueryOps.InQuery
            ' Values are stored as text and the criterion is tagged "String", while the other
            ' filters on this column use "Decimal".
            c.DataType = "String"
            ' Cleared before filling, so the list holds only the values added below, whatever
            ' NewQueryCriteria put in it.
            c.StaticInValues.Clear()
            For Each v In values
                ' Skips Nothing and DBNull entries, so values read straight from data rows can be
                ' passed without filtering first. For example, an Object array {3, DBNull.Value,
                ' 8} yields the entries "3" and "8".
                If v IsNot Nothing AndAlso Not IsDBNull(v) Then
                    c.StaticInValues.Add(v.ToString)
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Null test tagged "Decimal", with an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test tagged "Decimal", with an empty placeholder value.
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Created_By_Accounting_YN"
    ''' <summary>
    ''' Exact match on Created_By_Accounting_YN. Blank text is ignored.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on Created_By_Accounting_YN, guarded by IsNullOrWhiteSpace.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Created_By_Accounting_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds equality to "Y" with no input and no validation.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_Is_Y()
        m_DataQuery.AddCriteria("Created_By_Accounting_YN", "Y", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Adds equality to "N" with no input and no validation.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_Is_N()
        m_DataQuery.AddCriteria("Created_By_Accounting_YN", "N", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Prefix match with the True flag.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match with the True flag.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Created_By_Accounting_YN. The value guard runs first, then at most one
    ''' branch adds a condition.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Created_By_Accounting_YN; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Created_By_Accounting_YN"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test; every call adds it.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_IsNull()
        m_DataQuery.AddCriteria("Created_By_Accounting_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test; every call adds it.
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_IsNotNull()
        m_DataQuery.AddCriteria("Created_By_Accounting_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Invoice_Supported_YN"
    ''' <summary>
    ''' Exact match on Invoice_Supported_YN. Nothing or whitespace adds no condition.
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on Invoice_Supported_YN. " " adds nothing, and "Y" excludes "Y".
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Contains match on Invoice_Supported_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Fixed equality to "Y".
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_Is_Y()
        m_DataQuery.AddCriteria("Invoice_Supported_YN", "Y", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Fixed equality to "N".
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_Is_N()
        m_DataQuery.AddCriteria("Invoice_Supported_YN", "N", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Starts-with match with the True flag.
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends-with match with the True flag.
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged equality, the counterpart of the unflagged Equals method.
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Invoice_Supported_YN. "C", "E", "SW", "EW" and "ENC" are recognised, and
    ''' anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Invoice_Supported_YN. An empty list adds nothing, and the list must not be
    ''' Nothing.
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Invoice_Supported_YN"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test; every call adds it.
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_IsNull()
        m_DataQuery.AddCriteria("Invoice_Supported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test; every call adds it.
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_Supported_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Custom_Payment_YN"
    ''' <summary>
    ''' Exact match on Custom_Payment_YN. Blank text is ignored, and the value is stored untrimmed.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Not-equal on Custom_Payment_YN, guarded by IsNullOrWhiteSpace.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_NotEquals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Custom_Payment_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds Custom_Payment_YN equal to "Y"; nothing to validate.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_Is_Y()
        m_DataQuery.AddCriteria("Custom_Payment_YN", "Y", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Adds Custom_Payment_YN equal to "N"; nothing to validate.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_Is_N()
        m_DataQuery.AddCriteria("Custom_Payment_YN", "N", "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Prefix match on Custom_Payment_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Custom_Payment_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Custom_Payment_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code dispatch for Custom_Payment_YN. ("Y", "ENC") adds the same criterion as the
    ''' EqualsNoCase method, and ("Y", "") the same as the Equals method.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN condition on Custom_Payment_YN. The list must not be Nothing, and an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim c As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            c.colname = "Custom_Payment_YN"
            c.op = GalriVik.DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Custom_Payment_YN; every call adds it.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_IsNull()
        m_DataQuery.AddCriteria("Custom_Payment_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Not-null test on Custom_Payment_YN; every call adds it.
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_IsNotNull()
        m_DataQuery.AddCriteria("Custom_Payment_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
