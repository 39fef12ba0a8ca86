' Builds the WHERE filters of an invoice-location query. Each public method adds at most one
' criterion to the shared query object for one column: the ship-to name, ship-to address ID,
' status, the ship-to address, city, state, zip and country text, and the bill-to address text.
' Text columns get fixed-operator setters, a dispatcher that picks the operator from a short
' option code, an IN-list setter and null and not-null setters. Blank or Nothing input is skipped,
' so a caller can pass every search field and only the filled ones narrow the query. Each method
' is independent, so any number of them can be called in any order.
Imports GalriVik

Partial Public Class InvoiceLocQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Picks the operator from QueryOption. "C" gives Contains, "E" or an empty code gives plain
    ''' equality, "SW" gives StartsWith, "EW" gives EndsWith and "ENC" gives equality with the extra
    ''' True flag. Any other code, such as "NE", adds nothing. A QueryOption of Nothing compares
    ''' equal to String.Empty in VB, so it also takes the plain-equality branch.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' A Nothing value means the field was not used, so no criterion is added and no exception
        ' is thrown.
        If value IsNot Nothing Then
            ' This parses as (value.Trim = String.Empty) = False, so it passes only when something
            ' other than whitespace is left. For example, "   " is skipped, while " Acme " is
            ' passed on untrimmed.
            If value.Trim = String.Empty = False Then
                If QueryOption = "C" Then
                    ' The trailing True is the only thing that separates the partial-match calls
                    ' and EqualsNoCase from the plain equality call. Contains, StartsWith and
                    ' EndsWith always pass it.
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    ' An empty option code lands here first, so an unset option means exact
                    ' equality without the extra flag.
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' An empty code has already been taken by the "E" branch, so in practice only
                    ' "ENC" reaches this call.
                    m_DataQuery.AddCriteria("Ship_To_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Turns a list of accepted names into a single IN criterion instead of one equality per name.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, but a Nothing list throws NullReferenceException when Count
        ' is read, because nothing is checked before Count.
        If values.Count > 0 Then
            ' This criterion comes from NewQueryCriteria on the DataQuery property, not from
            ' AddCriteria on m_DataQuery like the other setters. This method only sets its column,
            ' operator and values.
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Ship_To_Name_TX"
            crit.op = DataqueryOps.InQuery
            ' The caller's list object is handed over as the IN values. Changing that list after
            ' this call may therefore change the values the criterion sees.
            crit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Needs no input and always adds a criterion. Calling it twice requests the test twice,
    ''' because nothing here checks for an existing one.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_IsNull()

        ' String.Empty fills the value slot, because a null test has no comparison value. The type
        ' name is still given.
        m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' The counterpart of the null test: it keeps only rows where the ship-to name has a value.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Ship_To_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Treats the ID text as a number. Blank, non-numeric and zero input all add nothing, so a zero
    ''' ID from an empty form field does not filter the query.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                ' IsNumeric screens the text before conversion, so CDbl and CDec below cannot
                ' throw on input like "abc".
                If IsNumeric(value) Then
                    ' CDbl is used only for the zero test, and CDec supplies the value actually
                    ' stored. For example, "0" and "0.00" are skipped, while "42" adds an equality
                    ' against 42D.
                    If CDbl(value) <> 0 Then m_DataQuery.AddCriteria("Ship_To_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, zero passes here, so "0" adds a greater-than-0 criterion.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_GreaterThan(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                If IsNumeric(value) Then
                    ' The raw string is passed, not a Decimal, with "Decimal" as its type name.
                    ' Any conversion is left to the query object.
                    m_DataQuery.AddCriteria("Ship_To_Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The IDs arrive as strings and are not checked with IsNumeric, unlike the single-value ID
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Ship_To_Address_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Uses the same empty-string placeholder as the text columns, but tags it "Decimal" to match
    ''' the ID column.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_IsNull()

        m_DataQuery.AddCriteria("Ship_To_Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Keeps only rows that have a ship-to address ID. It is always added, whatever other ID
    ''' filters were set.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_ID_IsNotNull()

        m_DataQuery.AddCriteria("Ship_To_Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Plain equality with no trailing flag. The EqualsNoCase variant below differs only by passing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Status_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Matches the text anywhere in the status. For example, "open" would match a stored status
    ''' that contains that text.
    ''' </summary>
    Public Sub SetWhere_Status_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Matches at the start of the status only. A value of only spaces is still skipped by the
    ''' blank test.
    ''' </summary>
    Public Sub SetWhere_Status_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Matches at the end of the status, with the same flag as the other partial matches.
    ''' </summary>
    Public Sub SetWhere_Status_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same operator as Status_Equals. The added True is the only difference between the two calls.
    ''' </summary>
    Public Sub SetWhere_Status_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Dispatch version of the five fixed Status setters. "C", "E", "SW", "EW" and "ENC" produce
    ''' exactly the calls made by Contains, Equals, StartsWith, EndsWith and EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Status(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' The status list becomes a single IN criterion. An empty list leaves the query untouched.
    ''' </summary>
    Public Sub SetWhere_Status_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Status"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Unconditional: every call adds a null test on Status.
    ''' </summary>
    Public Sub SetWhere_Status_IsNull()

        m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Unconditional: every call adds a not-null test on Status.
    ''' </summary>
    Public Sub SetWhere_Status_IsNotNull()

        m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Exact match on the ship-to address text, passed untrimmed. " 1 Main St" and "1 Main St" are
    ''' therefore different values.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Partial match anywhere in the ship-to address, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Prefix match on the ship-to address, for example "1 Main" against "1 Main St".
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Suffix match on the ship-to address.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same equality as the plain setter plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Same option codes as the other dispatchers. An unknown code silently adds nothing, so
    ''' callers must use one of "C", "E", "SW", "EW", "ENC" or an empty code.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_Address_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Throws on a Nothing list and does nothing on an empty one, like every IN-list setter here.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Ship_To_Address_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Null test on the ship-to address, with the empty string in the value slot.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_IsNull()

        m_DataQuery.AddCriteria("Ship_To_Address_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Not-null test on the ship-to address.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Address_TX_IsNotNull()

        m_DataQuery.AddCriteria("Ship_To_Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Exact city match, skipped for Nothing or whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' City contains the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' City starts with the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' City ends with the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' City equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Routes the city value by option code. Nothing as the code behaves like an empty code, which
    ''' means plain equality.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_City_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the city IN criterion from the caller's list.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Ship_To_City_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Adds a city null test on every call.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_IsNull()

        m_DataQuery.AddCriteria("Ship_To_City_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Adds a city not-null test on every call.
    ''' </summary>
    Public Sub SetWhere_Ship_To_City_TX_IsNotNull()

        m_DataQuery.AddCriteria("Ship_To_City_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Exact state match. The value is compared as given, with no trimming.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' State contains the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' State starts with the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' State ends with the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' State equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Option-code dispatch for the state. An empty value skips the filter whatever the code is.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_State_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the state IN criterion.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Ship_To_State_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Adds a state null test on every call.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_IsNull()

        m_DataQuery.AddCriteria("Ship_To_State_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Adds a state not-null test on every call.
    ''' </summary>
    Public Sub SetWhere_Ship_To_State_TX_IsNotNull()

        m_DataQuery.AddCriteria("Ship_To_State_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Zip is handled as text, so "02134" keeps its leading zero and is not checked as a number.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Zip contains the given digits or characters.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Because zip is text, a prefix such as "021" can match every zip that begins with it.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Zip ends with the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Zip equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Option-code dispatch for the zip, with the same codes and the same silent skip for unknown
    ''' codes.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_Zip_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the zip IN criterion, with the values treated as strings.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Ship_To_Zip_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Adds a zip null test on every call.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_IsNull()

        m_DataQuery.AddCriteria("Ship_To_Zip_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Adds a zip not-null test on every call.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Zip_TX_IsNotNull()

        m_DataQuery.AddCriteria("Ship_To_Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Exact country match, skipped for blank input.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Country contains the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Country starts with the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Country ends with the given text.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Country equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Option-code dispatch for the country. "ENC" reaches the flagged equality, and an empty code
    ''' stops at the plain one.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Builds the country IN criterion.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Ship_To_Country_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Adds a country null test on every call.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_IsNull()

        m_DataQuery.AddCriteria("Ship_To_Country_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub
    ''' <summary>
    ''' Adds a country not-null test on every call.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_IsNotNull()

        m_DataQuery.AddCriteria("Ship_To_Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
    ''' <summary>
    ''' Exact match on the bill-to address text, with the same blank-input skip as the ship-to
    ''' address.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_Equals(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Bill-to address contains the given text.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_Contains(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Bill-to address starts with the given text.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_StartsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Bill-to address ends with the given text.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_EndsWith(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub
    ''' <summary>
    ''' Bill-to address equality with the True flag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_EqualsNoCase(ByVal value As String)

        If value IsNot Nothing Then
            If value.Trim = String.Empty = False Then
                m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub


End Class
