' Builds filter criteria for invoice queries, with one group of setters per column, each adding a
' condition to the query object it inherits from BaseQueryHelper. Text columns have equals,
' contains, starts-with, ends-with and a second equals that passes True as the last AddCriteria
' argument. They also have a dispatcher that picks one of these from a short option code, an
' IN-list builder and null or not-null tests. Numeric columns check their input with IsNumeric
' before adding an equals or greater-than condition. Blank or unusable input makes a setter return
' without touching the query, so callers can pass raw form fields and only filled ones become
' filters. Each call can only add a criterion; nothing shown here removes or replaces one.
Imports GalriVik
Imports GalriVik.BaseQueryHelper
Imports GalriVik.DataqueryOps

Partial Public Class InvoiceQueryHelper
    Inherits BaseQueryHelper

#Region " Code for Ship_To_Country_TX"
    ''' <summary>
    ''' Chooses the operator from a short code. "C" means contains, "E" or empty means plain equals,
    ''' "SW" means starts-with, "EW" means ends-with and "ENC" means equals with the True flag. A
    ''' Nothing option also takes the equals branch, because VB's string = treats Nothing as
    ''' String.Empty. Any other code, such as "X", falls through every branch and adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX(value As String, QueryOption As String)

        ' The Nothing check must come first, because the next line calls Trim and would throw a
        ' NullReferenceException on a null reference.
        If value Is Nothing Then Return
        ' Whitespace-only input such as "   " counts as no filter. A value that passes is still
        ' sent untrimmed, so " US" is matched with its leading space.
        If String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", _Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Uses the same equality operator as the "E" branch; the only difference is the
            ' trailing True passed to AddCriteria.
            m_DataQuery.AddCriteria("Ship_To_Country_TX", value, "String", _Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Builds an IN condition from a fixed list. An empty list adds nothing. The list must not be
    ''' Nothing, because Count is read without a check and would throw.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dic As DataQueryCriteria
            ' Unlike the other setters this does not call AddCriteria. It takes a new criteria
            ' object from DataQuery and fills in its column, operator and static value list, so
            ' the condition reaches the query only through that object.
            dic = Me.DataQuery.NewQueryCriteria
            dic.colname = "Ship_To_Country_TX"
            dic.op = DataqueryOps.InQuery
            dic.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Takes no input, so the null test is added on every call. String.Empty only fills the value
    ''' argument that AddCriteria expects.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Ship_To_Country_TX", String.Empty, "String", ISNULL)
    End Sub

    ''' <summary>
    ''' The counterpart of the null test, built the same way with the ISNOTNULL operator.
    ''' </summary>
    Public Sub SetWhere_Ship_To_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ship_To_Country_TX", String.Empty, "String", ISNOTNULL)
    End Sub
#End Region
#Region " Code for Bill_To_Address_TX"

    ''' <summary>
    ''' Plain equals passes no fifth argument, while the contains, starts-with, ends-with and
    ''' EqualsNoCase setters all pass True. That flag is the only thing separating this method from
    ''' EqualsNoCase below.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_Equals(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", _Equals)
    End Sub

    ''' <summary>
    ''' A value such as "Main" becomes a CONTAINS criterion on the address column. The Nothing and
    ''' whitespace guards match those of every other text setter.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_Contains(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Same guards as above; "12" becomes a STARTSWITH criterion with the True flag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_StartsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", STARTSWITH, True)
    End Sub


    ''' <summary>
    ''' Same guards; the value is passed as given, so a trailing space in "Ave " stays part of the
    ''' suffix.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_EndsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Produces the same criterion the dispatcher below adds for the "ENC" code.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", _Equals, True)
    End Sub

    ''' <summary>
    ''' Each code here adds exactly the criterion of the matching single-purpose setter above, so
    ''' either entry point can be used. For example, "C" with "Main" equals a call to
    ''' SetWhere_Bill_To_Address_TX_Contains("Main").
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX(value As String, QueryOption As String)

        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", _Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_Address_TX", value, "String", _Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same pattern as the other IN builders: an empty list is skipped, and a Nothing list throws
    ''' when Count is read.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dic As DataQueryCriteria
            dic = Me.DataQuery.NewQueryCriteria
            dic.colname = "Bill_To_Address_TX"
            dic.op = DataqueryOps.InQuery
            dic.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Unconditional null test on the address column; the empty value is a placeholder argument.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Address_TX", String.Empty, "String", ISNULL)
    End Sub

    Public Sub SetWhere_Bill_To_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Address_TX", String.Empty, "String", ISNOTNULL)
    End Sub
#End Region
#Region " Code for Bill_To_City_TX"

    ''' <summary>
    ''' Exact city match without the True flag; blank input is ignored.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_Equals(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", _Equals)
    End Sub

    ''' <summary>
    ''' Contains match on the city column; "   " is skipped but " York" keeps its space.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_Contains(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Starts-with match on the city column with the True flag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_StartsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", STARTSWITH, True)
    End Sub


    ''' <summary>
    ''' Ends-with match on the city column with the True flag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_EndsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equals with the True flag, identical to the dispatcher's "ENC" branch for this column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", _Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatcher for the city column. Unknown codes add nothing, and an empty code falls to plain
    ''' equals before "ENC" is tested.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX(value As String, QueryOption As String)

        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", _Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_City_TX", value, "String", _Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' IN condition on the city column, built through NewQueryCriteria rather than AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dic As DataQueryCriteria
            dic = Me.DataQuery.NewQueryCriteria
            dic.colname = "Bill_To_City_TX"
            dic.op = DataqueryOps.InQuery
            dic.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Adds the null test on every call; there is no input to validate.
    ''' </summary>
    Public Sub SetWhere_Bill_To_City_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_City_TX", String.Empty, "String", ISNULL)
    End Sub

    Public Sub SetWhere_Bill_To_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_City_TX", String.Empty, "String", ISNOTNULL)
    End Sub
#End Region
#Region " Code for Bill_To_State_TX"

    ''' <summary>
    ''' Exact state match; the value is not trimmed or case-converted before it is passed on.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_Equals(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", _Equals)
    End Sub

    ''' <summary>
    ''' Contains match on the state column with the True flag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_Contains(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Starts-with match on the state column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_StartsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", STARTSWITH, True)
    End Sub


    ''' <summary>
    ''' Ends-with match on the state column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_EndsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Same operator as plain equals, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", _Equals, True)
    End Sub

    ''' <summary>
    ''' Code-driven dispatcher for the state column, with the same branch order and fall-through as
    ''' the other dispatchers.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX(value As String, QueryOption As String)

        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", _Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_State_TX", value, "String", _Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' A list such as {"CA","NV"} becomes one IN criterion; an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dic As DataQueryCriteria
            dic = Me.DataQuery.NewQueryCriteria
            dic.colname = "Bill_To_State_TX"
            dic.op = DataqueryOps.InQuery
            dic.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null test on the state column, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_Bill_To_State_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_State_TX", String.Empty, "String", ISNULL)
    End Sub

    Public Sub SetWhere_Bill_To_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_State_TX", String.Empty, "String", ISNOTNULL)
    End Sub
#End Region
#Region " Code for Bill_To_Zip_TX"

    ''' <summary>
    ''' The zip column is treated as text, so "00000" passes the guards and is matched, unlike the
    ''' numeric setters further down, which drop zero.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_Equals(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", _Equals)
    End Sub

    ''' <summary>
    ''' Contains match on the zip column with the True flag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_Contains(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Starts-with is the usual prefix search, for example "902" adds STARTSWITH "902".
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_StartsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", STARTSWITH, True)
    End Sub


    ''' <summary>
    ''' Ends-with match on the zip column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_EndsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equals with the True flag on the zip column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", _Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatcher for the zip column; a Nothing QueryOption behaves like "E".
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX(value As String, QueryOption As String)

        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", _Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_Zip_TX", value, "String", _Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' IN condition on the zip column from a list of strings.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dic As DataQueryCriteria
            dic = Me.DataQuery.NewQueryCriteria
            dic.colname = "Bill_To_Zip_TX"
            dic.op = DataqueryOps.InQuery
            dic.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null test on the zip column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Zip_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", String.Empty, "String", ISNULL)
    End Sub

    Public Sub SetWhere_Bill_To_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Zip_TX", String.Empty, "String", ISNOTNULL)
    End Sub
#End Region
#Region " Code for Bill_To_Country_TX"

    ''' <summary>
    ''' Exact country match without the True flag.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_Equals(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", _Equals)
    End Sub

    ''' <summary>
    ''' Contains match on the country column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_Contains(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Starts-with match on the country column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_StartsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", STARTSWITH, True)
    End Sub


    ''' <summary>
    ''' Ends-with match on the country column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_EndsWith(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equals with the True flag on the country column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_EqualsNoCase(value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return
        m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", _Equals, True)
    End Sub

    ''' <summary>
    ''' Dispatcher for the country column. Codes are compared exactly as given, so " C" with a space
    ''' matches no branch.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX(value As String, QueryOption As String)

        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", _Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Bill_To_Country_TX", value, "String", _Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' IN condition on the country column; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dic As DataQueryCriteria
            dic = Me.DataQuery.NewQueryCriteria
            dic.colname = "Bill_To_Country_TX"
            dic.op = DataqueryOps.InQuery
            dic.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null test on the country column.
    ''' </summary>
    Public Sub SetWhere_Bill_To_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Bill_To_Country_TX", String.Empty, "String", ISNULL)
    End Sub

    Public Sub SetWhere_Bill_To_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Bill_To_Country_TX", String.Empty, "String", ISNOTNULL)
    End Sub
#End Region


#Region " code for FullName "
    ''' <summary>
    ''' Exact match on the FullName column. Trim() with parentheses behaves the same as the bare
    ''' Trim used above.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", _Equals)
    End Sub

    ''' <summary>
    ''' Contains match on FullName, for example "Ann" adds CONTAINS "Ann" with the True flag.
    ''' </summary>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", CONTAINS, True)
    End Sub

    ''' <summary>
    ''' Starts-with match on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", STARTSWITH, True)
    End Sub


    ''' <summary>
    ''' Ends-with match on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", ENDSWITH, True)
    End Sub

    ''' <summary>
    ''' Equals with the True flag on FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        m_DataQuery.AddCriteria("FullName", value, "String", _Equals, True)
    End Sub


    ''' <summary>
    ''' Dispatcher for FullName, with the same mapping and fall-through as the address dispatchers.
    ''' </summary>
    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("FullName", value, "String", CONTAINS, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("FullName", value, "String", _Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("FullName", value, "String", STARTSWITH, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("FullName", value, "String", ENDSWITH, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("FullName", value, "String", _Equals, True)
        End If

    End Sub


    ''' <summary>
    ''' IN condition on FullName from a list of strings.
    ''' </summary>
    Public Sub SetWhere_FullName_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dic As DataQueryCriteria
            dic = Me.DataQuery.NewQueryCriteria
            dic.colname = "FullName"
            dic.op = DataqueryOps.InQuery
            dic.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null test on FullName, added unconditionally.
    ''' </summary>
    Public Sub SetWhere_FullName_IsNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", ISNULL)
    End Sub

    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", String.Empty, "String", ISNOTNULL)
    End Sub

#End Region

#Region " code for Taxable_Amnt_NR "
    ''' <summary>
    ''' The guards run in order: Nothing, blank, non-numeric, then zero. IsNumeric must run before
    ''' CDbl, because CDbl("abc") would throw an InvalidCastException.
    ''' </summary>
    Public Sub SetWhere_Taxable_Amnt_NR_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        ' Text such as "abc" returns silently instead of raising an error.
        If Not IsNumeric(value) Then Return
        ' A zero amount counts as no filter, so "0" or "0.00" adds nothing. An equals search for a
        ' zero amount is therefore not possible through this method.
        If CDbl(value) = 0 Then Return

        ' The value is converted with CDec, so the criterion carries a Decimal; "12.50" is added
        ' as 12.5D.
        m_DataQuery.AddCriteria("Taxable_Amnt_NR", CDec(value), "Decimal", _Equals)
    End Sub

    ''' <summary>
    ''' Unlike the equals setter there is no zero check here, so "0" adds a greater-than-zero
    ''' criterion. The original string is passed rather than a converted Decimal, with "Decimal"
    ''' given as the type name.
    ''' </summary>
    Public Sub SetWhere_Taxable_Amnt_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Taxable_Amnt_NR", value, "Decimal", GREATERTHAN)
    End Sub


    ''' <summary>
    ''' The IN values stay as strings even though the column is numeric; no IsNumeric check is
    ''' applied to them.
    ''' </summary>
    Public Sub SetWhere_Taxable_Amnt_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dic As DataQueryCriteria
            dic = Me.DataQuery.NewQueryCriteria
            dic.colname = "Taxable_Amnt_NR"
            dic.op = DataqueryOps.InQuery
            dic.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null test on the taxable amount, using "Decimal" as the type name with an empty value
    ''' placeholder.
    ''' </summary>
    Public Sub SetWhere_Taxable_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Taxable_Amnt_NR", String.Empty, "Decimal", ISNULL)
    End Sub

    Public Sub SetWhere_Taxable_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Taxable_Amnt_NR", String.Empty, "Decimal", ISNOTNULL)
    End Sub
#End Region

#Region " code for Non_Taxable_Amnt_NR "
    ''' <summary>
    ''' Same guard chain as the taxable amount: Nothing, blank, IsNumeric, then zero, after which
    ''' the value is converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Non_Taxable_Amnt_NR_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsNumeric(value) Then Return
        ' "0" is dropped here, while "-5" passes IsNumeric and CDbl, so negative amounts are still
        ' searchable.
        If CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Non_Taxable_Amnt_NR", CDec(value), "Decimal", _Equals)
    End Sub

    ''' <summary>
    ''' The string is passed unconverted and zero is allowed, so "0" filters for amounts above zero.
    ''' </summary>
    Public Sub SetWhere_Non_Taxable_Amnt_NR_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Non_Taxable_Amnt_NR", value, "Decimal", GREATERTHAN)
    End Sub


    ''' <summary>
    ''' IN condition on the non-taxable amount; the list entries are not validated as numbers.
    ''' </summary>
    Public Sub SetWhere_Non_Taxable_Amnt_NR_IN_List(values As List(Of String))
        If (values.Count > 0) Then
            Dim dic As DataQueryCriteria
            dic = Me.DataQuery.NewQueryCriteria
            dic.colname = "Non_Taxable_Amnt_NR"
            dic.op = DataqueryOps.InQuery
            dic.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    ''' Null test on the non-taxable amount with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Non_Taxable_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Non_Taxable_Amnt_NR", String.Empty, "Decimal", ISNULL)
    End Sub

    Public Sub SetWhere_Non_Taxable_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Non_Taxable_Amnt_NR", String.Empty, "Decimal", ISNOTNULL)
    End Sub
#End Region

#Region " code for Sale_ID "
    ''' <summary>
    ''' The ID is validated like the amounts and converted with CDec. An ID of "0" is treated as no
    ''' filter, while "42" adds an equals criterion with 42D.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsNumeric(value) Then Return
        ' The zero check runs after IsNumeric, so it only sees strings that CDbl can convert.
        If CDbl(value) = 0 Then Return

        m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", _Equals)
    End Sub

    ''' <summary>
    ''' Passes the raw string with the "Decimal" type name and accepts zero, so "0" selects IDs
    ''' above zero.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If value Is Nothing Then Return
        If String.IsNullOrEmpty(value.Trim()) Then Return
        If Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", GREATERTHAN)
    End Sub


#End Region

End Class
