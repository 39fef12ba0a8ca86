' Adds WHERE-style filters to a user query. Each public method names one column and one
' comparison, then passes the column name, the value, the type tag "String" and a DataqueryOps
' operator to m_DataQuery.AddCriteria. The methods share only the query object held in
' m_DataQuery, so callers can combine filters by calling any of them in any order before that
' query is used. Value-based methods ignore blank input, so an empty search field adds no filter.
' Each column also has a two-argument form that picks the operator from a short code, and a list
' form that builds an InQuery criterion object.
Imports GalriVik

Partial Public Class V_UserQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Takes no input and reaches AddCriteria on every call. The value slot is filled with
    ''' String.Empty because this test carries no operand.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#Region "Email_TX"
    ''' <summary>
    ''' All value-based methods in this class share this guard. A Nothing value, an empty value or
    ''' an all-blank value such as "   " trims to nothing, so the method returns without touching
    ''' m_DataQuery. A value such as " a@b " passes the check, and it is sent with its spaces
    ''' because Trim is used only for the test.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
        ' Nothing is tested first. OrElse short-circuits, so Trim is never called on a Nothing
        ' reference, which would raise a NullReferenceException.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            ' Plain Equals passes no fifth argument to AddCriteria. That is the only difference
            ' from EqualsNoCase further down, which sends the same operator with True.
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the extra AddCriteria
    ''' argument. Plain Equals is the only comparison here that leaves it off.
    ''' </summary>
    Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard and column as the other Email_TX filters. Only the operator changes, to
    ''' DataqueryOps.StartsWith, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Same guard as the others. Uses DataqueryOps.EndsWith with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses DataqueryOps._Equals, the same operator as SetWhere_Email_TX_Equals. The two differ
    ''' only in that this call adds True as the last argument.
    ''' </summary>
    Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks one comparison from a short code. "C" gives Contains, "E" or empty gives Equals, "SW"
    ''' gives StartsWith, "EW" gives EndsWith and "ENC" gives the Equals-with-True variant. Each
    ''' branch exits after a single AddCriteria call, so at most one criterion is added per call. A
    ''' code that matches none of the tests, for example "X", falls through and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Email_TX(ByVal value As String, QueryOption As String)
        ' The blank-value check runs before the code is looked at. A blank value adds nothing,
        ' whatever QueryOption holds.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Each If ends in Exit Sub, so the branches act like a Select Case that is checked from
        ' top to bottom.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        ' With VB's = operator, a Nothing string compares equal to String.Empty. So a QueryOption
        ' of Nothing also lands here and gives a plain Equals filter. Or evaluates both
        ' comparisons, which is harmless because neither has side effects.
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        ' "ENC" produces exactly what SetWhere_Email_TX_EqualsNoCase produces: the _Equals
        ' operator with True.
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Email_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' values must not be Nothing, because Count is read with no null check. An empty list skips
    ''' the block, so no criterion object is created.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from the shared factory DataQuery.NewQueryCriteria, not from the
            ' m_DataQuery instance. Its fields are then set one by one in the With block.
            Dim tdc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With tdc
                .colname = "Email_TX"
                .op = DataqueryOps.InQuery
                ' StaticInValues is given the caller's List as is. The InQuery operator takes its
                ' candidate values from that list, not from a single value argument.
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Takes no arguments and runs on every call. String.Empty fills the value position, with the
    ''' IsNull operator and the "String" type tag.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNull()

        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Mirror of the IsNull filter above, using DataqueryOps.IsNotNull on the same column.
    ''' </summary>
    Public Sub SetWhere_Email_TX_IsNotNull()

        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "Email_Password_TX"
    ''' <summary>
    ''' The Email_Password_TX region repeats the Email_TX pattern with only the column name changed.
    ''' The blank-value guard, the operators and the trailing True flags are the same, so changes
    ''' made to one region usually need to be copied to the others.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Matches on a part of the Email_Password_TX value, using the Contains operator with the
    ''' trailing True.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub

    Public Sub SetWhere_Email_Password_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub


    Public Sub SetWhere_Email_Password_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.EndsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' As with the other columns, this differs from the Equals method just above only by the True
    ''' passed as the final AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Same code dispatch as SetWhere_Email_TX. For example, ("abc", "SW") adds one StartsWith
    ''' criterion, ("abc", "") adds a plain Equals, and ("  ", "C") adds nothing because the value
    ''' is blank.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Email_Password_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Same structure as the Email_TX list method. A Nothing list raises an exception at Count, an
    ''' empty list does nothing, and otherwise an InQuery criterion is built on Email_Password_TX.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim tdc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With tdc
                .colname = "Email_Password_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If

    End Sub

    ''' <summary>
    ''' Adds an IsNull criterion on Email_Password_TX, with no input to validate.
    ''' </summary>
    Public Sub SetWhere_Email_Password_TX_IsNull()

        m_DataQuery.AddCriteria("Email_Password_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Email_Password_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_Password_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Address_TX"
    ''' <summary>
    ''' Address_TX follows the same eight-method pattern: Equals, Contains, StartsWith, EndsWith,
    ''' EqualsNoCase, the coded form, the list form and the null tests. All of them pass the
    ''' "String" type tag.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For example, ("Main St", "C") adds a Contains criterion with True, and ("Main St", "ENC")
    ''' adds _Equals with True. A lowercase code such as "c" reaches a branch only if the project's
    ''' string comparison setting treats case as equal.
    ''' </summary>
    Public Sub SetWhere_Address_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Builds an InQuery criterion on Address_TX from a non-empty list. The list must not be
    ''' Nothing.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tdc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With tdc
                .colname = "Address_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Address_TX_IsNull()

        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Address_TX_IsNotNull()

        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "City_TX"
    ''' <summary>
    ''' City_TX filters use the same blank-value guard as the other columns. The untrimmed value is
    ''' what reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch order: C, then E or empty, then SW, then EW, then ENC. Only the first matching
    ''' code adds a City_TX criterion.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' The City_TX list form reads Count first, so a Nothing list throws before any criterion is
    ''' made.
    ''' </summary>
    Public Sub SetWhere_City_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tdc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With tdc
                .colname = "City_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_City_TX_IsNull()

        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_City_TX_IsNotNull()

        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "State_TX"
    ''' <summary>
    ''' State_TX repeats the same per-column pattern. Equals sends no trailing flag, while the other
    ''' value comparisons send True.
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The empty or Nothing code picks plain Equals on State_TX. That branch comes before the "ENC"
    ''' test, so a missing code gives Equals without the True flag.
    ''' </summary>
    Public Sub SetWhere_State_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Builds an InQuery criterion for State_TX, with StaticInValues set to the caller's list.
    ''' </summary>
    Public Sub SetWhere_State_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tdc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With tdc
                .colname = "State_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_State_TX_IsNull()

        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_State_TX_IsNotNull()

        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "Zip_TX"
    ''' <summary>
    ''' Zip_TX is compared as text with the "String" type tag. Leading zeros or formatting in the
    ''' value are passed through unchanged after the blank check.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' With value "123" and code "SW", one StartsWith criterion is added on Zip_TX. With code "Z",
    ''' the method returns having added nothing.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' A list such as {"10001", "10002"} has Count 2, so an InQuery criterion is built on Zip_TX.
    ''' An empty list skips it.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tdc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With tdc
                .colname = "Zip_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Zip_TX_IsNull()

        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Zip_TX_IsNotNull()

        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region
#Region "Country_TX"
    ''' <summary>
    ''' Country_TX uses the same guard and operator set as the other address columns.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same five-code dispatch as the other columns. Unknown codes add no Country_TX criterion, and
    ''' they raise no error.
    ''' </summary>
    Public Sub SetWhere_Country_TX(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub


    Public Sub SetWhere_Country_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tdc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With tdc
                .colname = "Country_TX"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull criterion on Country_TX. Every call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNull()

        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Country_TX_IsNotNull()

        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region


#Region "Hash_Tx"
    ''' <summary>
    ''' Hash_Tx is handled like every other text column here: it goes through the same blank-value
    ''' guard and uses the "String" type tag.
    ''' </summary>
    Public Sub SetWhere_Hash_Tx_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Hash_Tx_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Hash_Tx_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Hash_Tx_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Hash_Tx_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other coded methods. For example, ("ab", "EW") adds one EndsWith
    ''' criterion with True on Hash_Tx.
    ''' </summary>
    Public Sub SetWhere_Hash_Tx(ByVal value As String, QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps.Contains, True)
            Exit Sub
        End If
        If QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps._Equals)
            Exit Sub
        End If
        If QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps.StartsWith, True)
            Exit Sub
        End If
        If QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps.EndsWith, True)
            Exit Sub
        End If
        If QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Hash_Tx", value, "String", DataqueryOps._Equals, True)
            Exit Sub
        End If
    End Sub


    ''' <summary>
    ''' Builds an InQuery criterion for Hash_Tx when the list has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Hash_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tdc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            With tdc
                .colname = "Hash_Tx"
                .op = DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub

    Public Sub SetWhere_Hash_Tx_IsNull()

        m_DataQuery.AddCriteria("Hash_Tx", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Adds IsNotNull on Hash_Tx with no input check.
    ''' </summary>
    Public Sub SetWhere_Hash_Tx_IsNotNull()

        m_DataQuery.AddCriteria("Hash_Tx", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub
#End Region

#Region "Salt_Tx"
    ''' <summary>
    ''' Salt_Tx offers only Equals and Contains. Both use the same blank-value guard, and Equals is
    ''' the one that sends no trailing flag.
    ''' </summary>
    Public Sub SetWhere_Salt_Tx_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Adds a Contains criterion on Salt_Tx with the trailing True, unless the value is Nothing or
    ''' blank.
    ''' </summary>
    Public Sub SetWhere_Salt_Tx_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        Else
            m_DataQuery.AddCriteria("Salt_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
#End Region
End Class
