' Builds filter criteria for account records by turning caller-supplied text into entries on the
' shared m_DataQuery object, one column at a time. Most setters check their input first and add
' nothing when the text is null, blank or cannot be parsed, so callers can pass raw form fields
' without checking them. Numeric and date text is converted before it is stored, while string text
' is passed on exactly as given, untrimmed. Calls accumulate: each successful call adds one more
' criterion, so the number and order of calls decide what the query holds, and nothing here
' removes or replaces an earlier entry.
Imports System.ServiceModel
Imports GalriVik


''' <summary>
''' Holds no state of its own and sends every criterion into m_DataQuery, so calling the same setter
''' twice adds two criteria for that column.
''' </summary>
Public Class Accounting_AccountQueryHelper
    Inherits BaseQueryHelper

#Region "Where Clauses:"

#Region "For: Accounting_Account_ID"

    ''' <summary>
    ''' Adds an exact-match filter on the account ID only when the text parses as a nonzero number.
    ''' "12" becomes the Decimal 12, while " ", "abc" and "0" add nothing, so an ID of zero cannot
    ''' be requested through this method.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_Equals(ByVal value As String)
        ' The AndAlso chain short-circuits, and its order matters. The null test must run before
        ' value.Trim, and IsNumeric must run before CDbl, or those calls would throw on null or
        ' non-numeric text. CDbl is used only for the zero test, and the stored value comes from
        ' CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Accounting_Account_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, this one accepts zero, so "0" adds a greater-than filter. The
    ''' value is passed on as the original string rather than converted here.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Account_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and adds its criterion unconditionally, so each call adds another null test
    ''' on the column.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Account_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "For: Accounting_Account_TX"

    ''' <summary>
    ''' This is the single-purpose text setter for this column that leaves out the trailing True
    ''' argument. The Contains, StartsWith, EndsWith and EqualsNoCase variants all pass it.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_TX_Equals(ByVal value As String)
        ' Text made only of spaces is rejected by the Trim test. Accepted text keeps its
        ' surrounding spaces, so " A1 " is matched with those spaces included.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Account_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The pattern matches pass True as the last AddCriteria argument, the same flag
            ' EqualsNoCase adds to its exact match.
            m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Account_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Accounting_Account_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Accounting_Account_TX_Equals only by that trailing True.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the comparison from a short option code: "C" for contains, "E" or empty for exact
    ''' match without the flag, "SW" for starts with, "EW" for ends with, and "ENC" for exact match
    ''' with the flag. Any other code, including lowercase "c", adds no criterion and raises no
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The option tests run from top to bottom and each match returns at once, so at most
            ' one criterion is added per call.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            ' Under VB string comparison a Nothing option code equals String.Empty, so a missing
            ' code lands here as well and yields the flagless exact match.
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' The "ENC" code produces the same criterion as
                ' SetWhere_Accounting_Account_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Accounting_Account_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Needs no input, so, as with the ID null test, every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Accounting_Account_TX_IsNull()
        m_DataQuery.AddCriteria("Accounting_Account_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "For: Name_TX"

    ''' <summary>
    ''' The Name_TX setters follow the same pattern as the account text ones. Blank input is
    ''' ignored, the value is stored untrimmed, and only the trailing True flag separates the two
    ''' exact-match variants.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The text is handed over unchanged, with no escaping or trimming done at this level.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Accounting_Account_TX. For example, ("Smith", "SW")
    ''' adds one StartsWith criterion with the True flag, while ("Smith", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives the same criterion as SetWhere_Name_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on the name column on every call.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "For: Creat_DT"

    ''' <summary>
    ''' Adds an exact DateTime match only when IsDate accepts the text. IsDate and CDate both follow
    ''' the current culture, so the same string may be accepted on one machine and rejected on
    ''' another. This path goes through AddCriteria and sets no TruncDate, unlike
    ''' SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField set to True, so by default the range is built with date
    ''' truncation switched on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds a Between criterion when both ends parse as dates. When only the start parses, it
    ''' falls back to an exact match on the start date. A missing or blank start stops both paths,
    ''' even if the end is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The null and blank guard covers StartValue only. EndValue is checked solely through
        ' IsDate, which returns False for Nothing or blank text and so keeps such an end away from
        ' CDate.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Sets fields on the criterion returned by NewQueryCriteria rather than calling
                ' AddCriteria, because that is how Endvalue and TruncDate get set.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    ' Start and end are stored in the order given, so a start later than the end
                    ' is neither swapped nor rejected here.
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' Reached when EndValue is blank, Nothing or not a date. A valid start paired with
                ' an empty end therefore becomes a single Equals criterion on the start date,
                ' still honoring TruncDateField.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Creat_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same single-date match as the range fallback, except that truncation is always on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, which is a value type and cannot be Nothing, so nothing is validated and every
    ''' call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on the creation date with no input to check.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "For: Creat_BY"

    ''' <summary>
    ''' The Creat_BY setters repeat the text pattern: a blank value is skipped, and an accepted
    ''' value goes to m_DataQuery exactly as typed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option codes map to comparisons as in the other text columns. An unrecognized code
    ''' returns without adding anything, so a typo in the code silently drops the filter.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on the creator column on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "For: Mod_DT"

    ''' <summary>
    ''' Mirrors SetWhere_Creat_DT_Equals for the modification date, with the same culture-dependent
    ''' parsing and no truncation flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True, just as the Creat_DT range overload does.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Follows the same steps as the Creat_DT range: Between when both ends parse, an exact match
    ''' on the start when only the start parses, and nothing when the start is blank.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must pass IsDate before CDate runs, so an unparsable end never throws
            ' here. It only downgrades the criterion to a single-date match.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' The fallback still passes TruncDateField through, so the two-argument overload
                ' truncates here too.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                        .colname = "Mod_DT"
                        .value = CDate(StartValue)
                        .op = DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, whatever the range overloads would have used.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a criterion on every call because a Date argument cannot be missing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds a null test on the modification date on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "For: Mod_BY"

    ''' <summary>
    ''' Mod_BY follows the string-column pattern: nothing is added for blank input, and accepted
    ''' text keeps its spaces.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Returns after the first matching code, so at most one criterion is added. An empty or
    ''' Nothing code means exact match without the flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on the modifier column on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "For: Activ_YN"

    ''' <summary>
    ''' Treated as free text. No check limits the value to particular letters, so "yes" or "Y " is
    ''' stored as typed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same option-code dispatch applies to this column as to any other text field.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on this column on every call.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#Region "For: Ref_Accounting_Account_CD"

    ''' <summary>
    ''' Ref_Accounting_Account_CD is handled as a plain string column. Numeric-looking codes are not
    ''' converted, unlike the account ID.
    ''' </summary>
    Public Sub SetWhere_Ref_Accounting_Account_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Accounting_Account_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Accounting_Account_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Accounting_Account_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Accounting_Account_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option-code dispatch as the other text columns, and an unknown code adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Accounting_Account_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps.Contains, True)
                Return
            End If
            If QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps._Equals)
                Return
            End If
            If QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps.Startswith, True)
                Return
            End If
            If QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps.EndsWith, True)
                Return
            End If
            If QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", value, "String", DataqueryOps._Equals, True)
                Return
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds a null test on the reference code on every call.
    ''' </summary>
    Public Sub SetWhere_Ref_Accounting_Account_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Accounting_Account_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#End Region

#End Region

End Class
