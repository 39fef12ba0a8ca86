' Builds the filter part of a query over contact rows by handing criteria to m_DataQuery, the one
' query object that every method in this class writes to. Each column has its own group of
' SetWhere methods: numeric ID columns screen text and convert it to Decimal, text columns choose
' a match operator, and date columns parse text with IsDate and CDate and can build Between
' ranges. Most methods that take a value return without adding anything when it is Nothing, blank
' or unparseable, so callers can pass raw input fields straight in and only the filled ones become
' criteria. The IN-list, Range and DateTrunc methods fill a criterion object from NewQueryCriteria
' instead of calling AddCriteria. No method removes a criterion, so calling an AddCriteria-based
' setter twice hands two criteria to m_DataQuery rather than replacing the first.
Option Explicit On
Imports GalriVik
''' <summary>
''' Declares no fields of its own; every method writes to m_DataQuery, which is not declared in this
''' class, so all filter state lives in that single object and persists across calls on the same
''' instance.
''' </summary>
Public Class V_User_ContactQueryHelper
    Inherits BaseQueryHelper

#Region "Define Sub Programs to Set Where Criteria for Columns"

#Region "Where criteria for Contact_ID"
    ''' <summary>
    ''' Adds an exact-match filter on Contact_ID. The input arrives as text, so it is screened
    ''' before conversion: Nothing, all-space, non-numeric and zero values all return without adding
    ''' a criterion. Example: '42' adds Contact_ID = 42 as a Decimal, while '0', '0.00' and 'abc'
    ''' add nothing. Because zero is dropped, this method cannot filter for an ID of 0.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_Equals(value As String)
        ' The order of tests matters: OrElse stops at the first True result, so Trim never runs on
        ' Nothing and CDbl never runs on text that IsNumeric rejected, which would otherwise throw
        ' InvalidCastException. The zero test goes through CDbl, so '-0' also counts as zero and
        ' is skipped.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        ' CDec converts the text to a Decimal, so the value handed over matches the 'Decimal' type
        ' tag; the untrimmed string is converted, so ' 42 ' also yields 42.
        m_DataQuery.AddCriteria("Contact_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Adds Contact_ID &gt; value. Unlike the Equals method there is no zero test, so '0' produces
    ''' Contact_ID &gt; 0, and negative text such as '-5' is accepted as well.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        ' The value reaches AddCriteria as the original string, not converted with CDec as in the
        ' Equals method; only the 'Decimal' tag describes how it should be treated, and a padded
        ' input like ' 7 ' is passed with its spaces.
        m_DataQuery.AddCriteria("Contact_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Builds an IN filter on Contact_ID from text values. values must not be Nothing, because
    ''' values.Count is read first and would throw NullReferenceException; an empty list returns
    ''' without creating a criterion.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from DataQuery.NewQueryCriteria rather than m_DataQuery and is
            ' never passed to AddCriteria; its fields are set directly on the returned object. No
            ' DataType is set, and entries are not checked as numbers, so 'abc' stays in the list.
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Contact_ID"
            crit.op = DataqueryOps.InQuery
            ' The list is assigned as given: entries are neither trimmed nor de-duplicated here,
            ' so a list holding '1' twice keeps both entries.
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Contact_ID; String.Empty only fills the value argument, and the
    ''' column, 'Decimal' tag and operator are what define the criterion. There is no input to
    ''' screen, so every call adds one.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_IsNull()
        m_DataQuery.AddCriteria("Contact_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull counterpart of the method above; neither checks for the other, so both can be
    ''' added for the same column.
    ''' </summary>
    Public Sub SetWhere_Contact_ID_IsNotNull()
        m_DataQuery.AddCriteria("Contact_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Vendor_ID"
    ''' <summary>
    ''' Same four-step screen as the Contact_ID equality filter, applied to Vendor_ID: '15' adds
    ''' Vendor_ID = 15 as a Decimal, while '', '   ', 'x1' and '0' leave the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Adds Vendor_ID &gt; value with no zero test, so '0' is a usable lower bound here; it is
    ''' forwarded as the unconverted string '0'.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' IN filter on Vendor_ID: a Nothing list throws at values.Count, an empty list adds nothing,
    ''' and a non-empty list is set as StaticInValues on a criterion from DataQuery.NewQueryCriteria
    ''' without an AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Vendor_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull test on Vendor_ID, with String.Empty as the placeholder value and the 'Decimal' tag.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Vendor_ID; like the IsNull method it takes no input and adds a criterion
    ''' on every call.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Cust_ID"
    ''' <summary>
    ''' Exact match on Cust_ID. Trace for '3.5': not Nothing, not blank, IsNumeric is True, CDbl
    ''' gives 3.5 which is not 0, so AddCriteria receives CDec('3.5') = 3.5. Fractional IDs are
    ''' therefore not rejected here.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Lower-bound filter on Cust_ID; the screen stops at IsNumeric, so any number including 0 and
    ''' negatives is accepted and forwarded as text.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Only a list with at least one entry produces a criterion; each entry stays text even though
    ''' the other Cust_ID setters tag the column as Decimal.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Cust_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Cust_ID; it needs no input and so runs unconditionally on each call.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Not-null test on Cust_ID, built the same way with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for User_ID"
    ''' <summary>
    ''' Exact match on User_ID using the same screen (Nothing, blank, numeric, non-zero). Example: '
    ''' ' is blank after Trim and returns early, while '8' adds User_ID = 8 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Adds User_ID &gt; value; because the value stays a string, '007' reaches AddCriteria as
    ''' '007' rather than as the number 7.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' IN filter on User_ID; a Nothing list throws at Count, an empty list is skipped, and entries
    ''' are not validated as numbers.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "User_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull test on User_ID with the 'Decimal' tag and String.Empty as value.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on User_ID; no precondition, always adds one criterion.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Contact_Name_TX"
    ''' <summary>
    ''' Exact match on Contact_Name_TX. Only Nothing and all-whitespace text are rejected; there is
    ''' no length or character check.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_Equals(value As String)
        ' Trim is used only for the emptiness test; the untrimmed value is what reaches
        ' AddCriteria, so ' abc' and 'abc' produce different criteria.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        ' Calls AddCriteria with four arguments, omitting the trailing Boolean that the Contains,
        ' StartsWith, EndsWith and EqualsNoCase variants pass as True.
        m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Substring filter on Contact_Name_TX; passes True as the fifth AddCriteria argument, as each
    ''' pattern and NoCase method in this class does. No wildcard characters are added to the value
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Prefix filter on Contact_Name_TX with the True flag; 'ab' is passed unchanged as the prefix.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Suffix filter on Contact_Name_TX with the True flag; the value is not trimmed, so trailing
    ''' spaces become part of the suffix.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Same column and _Equals operator as the Equals method; the only difference is the trailing
    ''' True argument.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Chooses the operator from a short code: 'C' Contains, 'E' or empty _Equals, 'SW' StartsWith,
    ''' 'EW' EndsWith, 'ENC' _Equals with the True flag. The value is screened first, so a blank
    ''' value never adds a criterion whatever the code.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        ' Codes are compared with =, so under the default binary comparison they are
        ' case-sensitive: 'c' or 'sw' match no branch and the call adds nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Contact_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Contact_Name_TX; the same Nothing and empty-list rules apply as for the ID
    ''' columns, and the entries keep their original spacing.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Contact_Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Contact_Name_TX, tagged 'String' with String.Empty as placeholder.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Contact_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Contact_Name_TX; adds one criterion per call with no input checks.
    ''' </summary>
    Public Sub SetWhere_Contact_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Contact_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Notes_TX"
    ''' <summary>
    ''' Exact match on Notes_TX; a value of only spaces or tabs is treated as no input and adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Substring filter on Notes_TX with the True flag; the raw, untrimmed text is the search
    ''' fragment.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' Prefix filter on Notes_TX, passing StartsWith and True.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' Suffix filter on Notes_TX, passing EndsWith and True.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from the Notes_TX Equals method only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Dispatches on QueryOption as for Contact_Name_TX. Trace: value 'abc' with option 'SW' fails
    ''' the 'C' and 'E' tests, matches 'SW', and AddCriteria gets StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Notes_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Notes_TX; the list is required to be non-Nothing, and an empty list creates no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Notes_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Notes_TX.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Notes_TX.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNotNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Email_TX"
    ''' <summary>
    ''' Exact match on Email_TX; no format check is made, so any non-blank text is accepted.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Email_TX with the True flag; a fragment such as 'abc' is passed as typed, with
    ''' nothing added around it.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Email_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Email_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Email_TX with the True flag; useful for a trailing fragment, passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Email_TX with the extra True argument that separates it from the plain Equals
    ''' method.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Email_TX. Trace for option 'EW': the 'C', 'E' or empty, and 'SW'
    ''' tests fail, 'EW' matches, and EndsWith with True is added; option 'ew' matches nothing and
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Email_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Email_TX built on a DataQuery.NewQueryCriteria object; throws if values is
    ''' Nothing.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Email_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Email_TX.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNull()
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Email_TX.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Web_TX"
    ''' <summary>
    ''' Exact match on Web_TX; only Nothing and whitespace-only text are skipped.
    ''' </summary>
    Public Sub SetWhere_Web_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Web_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Web_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Web_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Web_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Web_TX; option 'C' gives Contains, Nothing or '' gives plain
    ''' _Equals, and an unknown code gives no criterion.
    ''' </summary>
    Public Sub SetWhere_Web_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Web_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Web_TX; a one-entry list still becomes an IN criterion rather than an equality.
    ''' </summary>
    Public Sub SetWhere_Web_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Web_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX_IsNull()
        m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Web_TX.
    ''' </summary>
    Public Sub SetWhere_Web_TX_IsNotNull()
        m_DataQuery.AddCriteria("Web_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Creat_DT"
    ''' <summary>
    ''' Exact match on Creat_DT. IsDate screens the text before CDate converts it, so CDate cannot
    ''' throw here; both parse with the current culture's date formats, so the same text can be
    ''' accepted under one regional setting and rejected under another.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        ' No TruncDate flag is set on this path, unlike the DateTrunc method which sets it True;
        ' the value keeps whatever time part CDate parsed.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Two-argument overload: forwards with TruncDateField True, so range filters truncate by
    ''' default.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Builds a Creat_DT filter from up to two date strings: a valid start and end give a Between
    ''' criterion, a valid start alone gives an equality criterion, and an invalid start gives
    ''' nothing. Criteria are filled on objects from m_DataQuery.NewQueryCriteria instead of going
    ''' through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' Only StartValue is guarded for Nothing and blank; EndValue needs no such guard because
        ' IsDate returns False for Nothing and blank text, which sends those cases to the
        ' single-date branch.
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        ' AndAlso skips the EndValue test when StartValue is not a date; the ElseIf then re-tests
        ' StartValue, fails, and the method ends without a criterion. Example: start 'abc' with a
        ' valid end adds nothing.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Creat_DT"
            crit.value = CDate(StartValue)
            ' The end bound is whatever CDate parses; nothing checks that it is not earlier than
            ' the start, so a reversed pair is passed as given.
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            ' TruncDate follows the caller's flag on both branches.
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Creat_DT"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            ' DataType is set on this branch but not on the Between branch above.
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced True; it fills the same fields as the single-date
    ''' branch of the Range method called with TruncDateField True, but rejects a non-date value up
    ''' front.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "Creat_DT"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing and no skip path; an unset Date
    ''' argument is its default Date.MinValue and is still passed on as the bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper-bound counterpart on Creat_DT with LessThan; combined with the GreaterThan method it
    ''' gives an open interval, while the Range method's Between is the alternative.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull test on Creat_DT; the 'DateTime' tag travels with the String.Empty placeholder.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Creat_BY"
    ''' <summary>
    ''' Exact match on Creat_BY; the text is passed untrimmed and without the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Creat_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Creat_BY with the True flag, the only difference from the Equals method.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Creat_BY; with value 'abc' and option 'ENC' the first four tests
    ''' fail and _Equals with True is added.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Creat_BY; values must be non-Nothing and non-empty for a criterion to be built.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Creat_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Mod_DT"
    ''' <summary>
    ''' Exact match on Mod_DT; text that IsDate rejects, such as 'abc', returns before CDate runs.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument Mod_DT range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three-way choice as the Creat_DT range: Between when both strings parse, equality on
    ''' the start when only it parses, nothing when the start fails.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        ' When both parse, the start goes into value and the end into Endvalue; with
        ' TruncDateField False the bounds keep their time parts.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Mod_DT"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Mod_DT"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            ' As in the other single-date branches, DataType is set here only.
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on Mod_DT; TruncDate is always True on this path, whatever the caller
    ''' wants.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "Mod_DT"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Lower bound on Mod_DT taken as a Date, with no validation and no skip.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on Mod_DT with LessThan; no check that it fits with any GreaterThan bound
    ''' already added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Mod_BY"
    ''' <summary>
    ''' Exact match on Mod_BY with the four-argument AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Mod_BY with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Mod_BY; Nothing as the option matches the 'E' branch, giving plain
    ''' _Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Mod_BY built from DataQuery.NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Mod_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Activ_YN"
    ''' <summary>
    ''' Exact match on Activ_YN; the column is handled as free text, so no specific set of values is
    ''' enforced here.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Activ_YN with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Activ_YN; a blank value exits before QueryOption is looked at.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Activ_YN; the entries are stored as text exactly as given.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Activ_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDropdown13"
    ''' <summary>
    ''' Exact match on lblCustomDropdown13, tagged 'String'; whitespace-only input is skipped.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomDropdown13 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomDropdown13 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomDropdown13 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomDropdown13 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomDropdown13; codes are matched exactly, so ' C' with a space
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown13", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomDropdown13; a Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomDropdown13"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown13", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDropdown13.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown13_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown13", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDropdown14"
    ''' <summary>
    ''' Exact match on lblCustomDropdown14; the untrimmed value is passed on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomDropdown14 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomDropdown14 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomDropdown14 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomDropdown14 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomDropdown14; 'SW' gives StartsWith, 'EW' EndsWith, unknown
    ''' codes nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown14", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomDropdown14; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomDropdown14"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown14", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDropdown14.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown14_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown14", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDate15"
    ''' <summary>
    ''' Exact match on lblCustomDate15 after IsDate screening; the value is handed over as a Date
    ''' with the 'DateTime' tag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDate15", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument lblCustomDate15 range with truncation on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_Range(StartValue As String, EndValue As String)
        SetWhere_lblCustomDate15_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Range on lblCustomDate15: Between for two parseable strings, equality on the start alone
    ''' when the end does not parse, nothing when the start does not parse.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        ' IsDate on EndValue is only reached once StartValue has parsed, because AndAlso
        ' short-circuits.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate15"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate15"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on lblCustomDate15, always with TruncDate True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "lblCustomDate15"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Lower bound on lblCustomDate15 taken as a Date; there is no skip path.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate15", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on lblCustomDate15 with LessThan.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_LessThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate15", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull test on lblCustomDate15.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate15", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDate15.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate15_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate15", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDate16"
    ''' <summary>
    ''' Exact match on lblCustomDate16; 'abc' or blank input returns without a criterion.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDate16", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument lblCustomDate16 range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_Range(StartValue As String, EndValue As String)
        SetWhere_lblCustomDate16_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Range on lblCustomDate16 following the same branch rules as the other date ranges; passing
    ''' False keeps time parts on both bounds.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate16"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate16"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on lblCustomDate16, validated up front with IsDate.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "lblCustomDate16"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Lower bound on lblCustomDate16 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate16", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on lblCustomDate16 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_LessThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate16", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull test on lblCustomDate16.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate16", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDate16.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate16_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate16", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDropdown17"
    ''' <summary>
    ''' Exact match on lblCustomDropdown17 with the four-argument call.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomDropdown17 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomDropdown17 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomDropdown17 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomDropdown17 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomDropdown17; option '' selects plain _Equals through the 'E'
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown17", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomDropdown17 built on a DataQuery.NewQueryCriteria object.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomDropdown17"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown17", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDropdown17.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown17_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown17", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDate18"
    ''' <summary>
    ''' Exact match on lblCustomDate18 using IsDate then CDate.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDate18", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument lblCustomDate18 range with truncation on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_Range(StartValue As String, EndValue As String)
        SetWhere_lblCustomDate18_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Range on lblCustomDate18; StartValue decides whether anything is added, EndValue only
    ''' decides between Between and equality.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate18"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate18"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on lblCustomDate18.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "lblCustomDate18"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Lower bound on lblCustomDate18 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate18", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on lblCustomDate18 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_LessThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate18", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull test on lblCustomDate18.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate18", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDate18.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate18_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate18", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDate19"
    ''' <summary>
    ''' Exact match on lblCustomDate19 after IsDate screening.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDate19", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument lblCustomDate19 range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_Range(StartValue As String, EndValue As String)
        SetWhere_lblCustomDate19_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Range on lblCustomDate19 with the usual Between, single-date and no-op outcomes.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate19"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate19"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on lblCustomDate19.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "lblCustomDate19"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Lower bound on lblCustomDate19 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate19", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on lblCustomDate19 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_LessThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate19", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull test on lblCustomDate19.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate19", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDate19.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate19_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate19", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDate20"
    ''' <summary>
    ''' Exact match on lblCustomDate20 after IsDate screening.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDate20", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument lblCustomDate20 range with truncation on.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_Range(StartValue As String, EndValue As String)
        SetWhere_lblCustomDate20_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Range on lblCustomDate20; a blank StartValue exits at once even if EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate20"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate20"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on lblCustomDate20.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "lblCustomDate20"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Lower bound on lblCustomDate20 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate20", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on lblCustomDate20 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_LessThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate20", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull test on lblCustomDate20.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate20", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDate20.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate20_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate20", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomText21"
    ''' <summary>
    ''' Exact match on lblCustomText21; whitespace-only text counts as no input.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomText21 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomText21 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomText21 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomText21 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomText21; 'C' selects Contains, an unrecognised code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomText21", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomText21; the list must not be Nothing.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomText21"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_IsNull()
        m_DataQuery.AddCriteria("lblCustomText21", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomText21.
    ''' </summary>
    Public Sub SetWhere_lblCustomText21_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomText21", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDate22"
    ''' <summary>
    ''' Exact match on lblCustomDate22 after IsDate screening.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDate22", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument lblCustomDate22 range with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_Range(StartValue As String, EndValue As String)
        SetWhere_lblCustomDate22_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Range on lblCustomDate22 with the same branch rules as the other date columns.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim()) Then
            Exit Sub
        End If
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate22"
            crit.value = CDate(StartValue)
            crit.Endvalue = CDate(EndValue)
            crit.op = DataqueryOps.Between
            crit.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "lblCustomDate22"
            crit.value = CDate(StartValue)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = TruncDateField
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Truncated equality on lblCustomDate22.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_DateTrunc(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsDate(value) Then
            Exit Sub
        End If
        Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
        crit.colname = "lblCustomDate22"
        crit.value = CDate(value)
        crit.op = DataqueryOps._Equals
        crit.TruncDate = True
        crit.DataType = "DateTime"
    End Sub
    ''' <summary>
    ''' Lower bound on lblCustomDate22 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_GreaterThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate22", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Upper bound on lblCustomDate22 as a Date.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_LessThan(value As Date)
        m_DataQuery.AddCriteria("lblCustomDate22", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IsNull test on lblCustomDate22.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_IsNull()
        m_DataQuery.AddCriteria("lblCustomDate22", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDate22.
    ''' </summary>
    Public Sub SetWhere_lblCustomDate22_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDate22", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomText23"
    ''' <summary>
    ''' Exact match on lblCustomText23 with the four-argument call.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomText23 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomText23 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomText23 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomText23 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomText23; 'ENC' is the only code that reaches the last
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomText23", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomText23"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_IsNull()
        m_DataQuery.AddCriteria("lblCustomText23", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomText23.
    ''' </summary>
    Public Sub SetWhere_lblCustomText23_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomText23", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomBool24"
    ''' <summary>
    ''' Exact match on lblCustomBool24, handled as text with the 'String' tag; nothing here converts
    ''' the value to a Boolean, so the caller's exact text is what is compared.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomBool24 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomBool24 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomBool24 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomBool24 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomBool24 using the same text codes as every other string
    ''' column.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomBool24", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomBool24; entries are text, not Booleans.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomBool24"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_IsNull()
        m_DataQuery.AddCriteria("lblCustomBool24", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomBool24.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool24_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomBool24", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomBool25"
    ''' <summary>
    ''' Exact match on lblCustomBool25 as text; no Boolean parsing happens here.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomBool25 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomBool25 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomBool25 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomBool25 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomBool25", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomBool25"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_IsNull()
        m_DataQuery.AddCriteria("lblCustomBool25", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomBool25.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool25_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomBool25", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomBool26"
    ''' <summary>
    ''' Exact match on lblCustomBool26 as text with the 'String' tag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomBool26 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomBool26 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomBool26 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomBool26 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomBool26", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomBool26"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_IsNull()
        m_DataQuery.AddCriteria("lblCustomBool26", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomBool26.
    ''' </summary>
    Public Sub SetWhere_lblCustomBool26_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomBool26", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDropdown27"
    ''' <summary>
    ''' Exact match on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomDropdown27 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomDropdown27 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomDropdown27 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomDropdown27 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown27", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomDropdown27"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown27", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDropdown27.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown27_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown27", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for lblCustomDropdown28"
    ''' <summary>
    ''' Exact match on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on lblCustomDropdown28 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on lblCustomDropdown28 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on lblCustomDropdown28 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on lblCustomDropdown28 with the True flag.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("lblCustomDropdown28", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "lblCustomDropdown28"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_IsNull()
        m_DataQuery.AddCriteria("lblCustomDropdown28", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on lblCustomDropdown28.
    ''' </summary>
    Public Sub SetWhere_lblCustomDropdown28_IsNotNull()
        m_DataQuery.AddCriteria("lblCustomDropdown28", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Address_TX"
    ''' <summary>
    ''' Exact match on Address_TX; internal spacing and punctuation are passed exactly as typed.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Address_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Address_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Address_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Address_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Address_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Address_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for City_TX"
    ''' <summary>
    ''' Exact match on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on City_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on City_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on City_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on City_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_City_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on City_TX; useful for matching several exact values in one criterion.
    ''' </summary>
    Public Sub SetWhere_City_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "City_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for State_TX"
    ''' <summary>
    ''' Exact match on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on State_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on State_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on State_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on State_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_State_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "State_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on State_TX.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Zip_TX"
    ''' <summary>
    ''' Exact match on Zip_TX, treated as text, so leading zeros in the input are kept as typed.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Zip_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Zip_TX with the True flag; a short prefix such as '12' is passed unchanged.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Zip_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Zip_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Zip_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Country_TX"
    ''' <summary>
    ''' Exact match on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Country_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Country_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Country_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Country_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Country_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Country_TX.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Ref_Address_CD"
    ''' <summary>
    ''' Exact match on Ref_Address_CD, handled as text.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Ref_Address_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Ref_Address_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Ref_Address_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Ref_Address_CD with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Address_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Ref_Address_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Ref_Address_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Address_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Address_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Address_ID"
    ''' <summary>
    ''' Exact match on Address_ID with the numeric screen used by the other ID columns: '9' adds
    ''' Address_ID = 9 as a Decimal, while '0' and non-numeric text are skipped.
    ''' </summary>
    Public Sub SetWhere_Address_ID_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0 Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Lower bound on Address_ID; 0 is accepted, and the value is forwarded as text rather than
    ''' converted.
    ''' </summary>
    Public Sub SetWhere_Address_ID_GreaterThan(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) OrElse Not IsNumeric(value) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' IN filter on Address_ID; entries are not checked as numbers even though the other setters
    ''' tag the column 'Decimal'.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Address_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull test on Address_ID with the 'Decimal' tag.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IsNull()
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Address_ID.
    ''' </summary>
    Public Sub SetWhere_Address_ID_IsNotNull()
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Home_Phone"
    ''' <summary>
    ''' Exact match on Home_Phone as text, so separators and spaces inside the value must match as
    ''' typed.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Home_Phone with the True flag; a partial digit group is passed as the fragment.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Home_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Home_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Home_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Home_Phone"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IsNull()
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Home_Extension_TX"
    ''' <summary>
    ''' Exact match on Home_Extension_TX as text.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Home_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Home_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Home_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Home_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Home_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Home_Extension_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IsNull()
        m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Home_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_TX_IsNotNull()
        m_DataQuery.AddCriteria("Home_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Cell_Phone"
    ''' <summary>
    ''' Exact match on Cell_Phone as text.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Cell_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Cell_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Cell_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Cell_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Cell_Phone"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IsNull()
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Cell_Extension_TX"
    ''' <summary>
    ''' Exact match on Cell_Extension_TX as text.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Cell_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Cell_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Cell_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Cell_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Cell_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Cell_Extension_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IsNull()
        m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Cell_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Fax_Phone"
    ''' <summary>
    ''' Exact match on Fax_Phone as text.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Fax_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Fax_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Fax_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Fax_Phone with the True flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Fax_Phone"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IsNull()
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Where criteria for Fax_Extension_TX"
    ''' <summary>
    ''' Exact match on Fax_Extension_TX as text.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_Equals(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Contains on Fax_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_Contains(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.Contains, True)
    End Sub
    ''' <summary>
    ''' StartsWith on Fax_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_StartsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    ''' <summary>
    ''' EndsWith on Fax_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_EndsWith(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' _Equals on Fax_Extension_TX with the True flag.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_EqualsNoCase(value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option-driven filter on Fax_Extension_TX; as in every dispatcher, the value check runs
    ''' before the option is read.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX(value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) Then
            Exit Sub
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fax_Extension_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' IN filter on Fax_Extension_TX; a Nothing list throws and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Fax_Extension_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull test on Fax_Extension_TX.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IsNull()
        m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull test on Fax_Extension_TX; like the other null tests it takes no input and adds one
    ''' criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Fax_Extension_TX_IsNotNull()
        m_DataQuery.AddCriteria("Fax_Extension_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region



#End Region


End Class
