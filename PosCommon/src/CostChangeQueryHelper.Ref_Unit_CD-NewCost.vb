Imports GalriVik

Partial Public Class CostChangeQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Add a WHERE criteria where column Ref_Unit_CD must not be null
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()

        ' The criteria is always added. A null test needs no comparison value, so String.Empty
        ' only fills the value argument.
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Unit_Name_TX column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The blank test above uses a trimmed copy, but the untrimmed value is what gets
            ' passed. A value with surrounding spaces is therefore compared with those spaces.
            ' No trailing True is passed, unlike EqualsNoCase.
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Unit_Name_TX column containing the value passed in.
    ''' </summary>
    ''' <param name="value">The value to look for.</param>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The trailing True is the same flag that EqualsNoCase adds to an Equals call.
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Unit_Name_TX column starting with the value passed in.
    ''' </summary>
    ''' <param name="value">The value to look for.</param>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Unit_Name_TX column ending with the value passed in.
    ''' </summary>
    ''' <param name="value">The value to look for.</param>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Unit_Name_TX column matching exactly the value passed in with no regard to case.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' This is the Equals call with the trailing True added. That flag is the only
            ' thing separating it from SetWhere_Unit_Name_TX_Equals.
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria using the name of the query option and the value of the column to be queried.
    ''' </summary>
    ''' <param name="value">The value of the column to be queried.</param>
    ''' <param name="QueryOption"> Name of the query options
    '''      Equal = "E"
    '''      Contains = "C"
    '''      StartsWith = "SW"
    '''      EndsWith = "EW"
    '''      Equal with no case = "ENC"
    ''' </param>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' QueryOption is matched exactly as given against the listed codes. A code that is
            ' not listed, such as "X", adds no criteria at all, and no error is raised. A
            ' Nothing QueryOption compares equal to String.Empty in Visual Basic, so it is
            ' handled the same way as an empty one.
            If QueryOption = "C" Then
                ' Contains, StartsWith and EndsWith all pass the same trailing True that sets
                ' EqualsNoCase apart from Equals.
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty or Nothing option is caught here, before the ENC test, so it always
                ' means a plain Equals without the True flag.
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only the exact code "ENC" reaches this call, because an empty option has
                ' already taken the E branch above. The only difference from the E call is the
                ' trailing True.
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            ' The values list must not be Nothing, or the Count test above throws a
            ' NullReferenceException. An empty list adds nothing.
            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Unit_Name_TX"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            ' The strings are stored as given. No trimming or blank test is done, unlike the
            ' single-value setters.
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Unit_Name_TX must be null.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()

        ' The criteria is always added. String.Empty only fills the value argument, because a
        ' null test compares against nothing.
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Unit_Name_TX must not be null
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Deposit_Item_ID column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' A value that converts to zero, such as "0" or "0.00", adds no criteria. Because
            ' of this, Equals cannot select rows whose Deposit_Item_ID is 0. A string that
            ' IsNumeric accepts but that lies outside the Decimal range makes this CType throw
            ' rather than be skipped.
            m_DataQuery.AddCriteria("Deposit_Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Deposit_Item_ID column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Unlike Equals, zero is accepted, so "0" adds Deposit_Item_ID > 0. The string
            ' itself is passed, not a converted Decimal.
            m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Deposit_Item_ID_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            ' values must not be Nothing, because Count is read before anything else.
            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Deposit_Item_ID"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            ' The entries are not checked with IsNumeric, even though the column is filtered
            ' as a number elsewhere.
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Deposit_Item_ID must be null.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNull()

        ' The criteria is always added. Calling this together with
        ' SetWhere_Deposit_Item_ID_IsNotNull adds both tests.
        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Deposit_Item_ID must not be null
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNotNull()

        m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Tax1_ID column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' Zero is skipped here, just as it is for Deposit_Item_ID. For example, "0" adds
            ' nothing, while "3" adds Tax1_ID = 3 as a Decimal. An out-of-range numeric string
            ' makes the conversion throw.
            m_DataQuery.AddCriteria("Tax1_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Tax1_ID column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero passes the validation, so "0" filters to Tax1_ID > 0. The value stays a
            ' string.
            m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Tax1_ID_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            ' A Nothing list throws at the Count check, and an empty list adds nothing. The
            ' entries go in without numeric checks.
            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Tax1_ID"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Tax1_ID must be null.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNull()

        ' The criteria is always added. The value argument is left empty because IsNull takes
        ' no comparison value.
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Tax1_ID must not be null
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNotNull()

        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Tax2_ID column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' A zero value such as "0" adds nothing. A numeric string outside the Decimal
            ' range throws instead of being skipped.
            m_DataQuery.AddCriteria("Tax2_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Tax2_ID column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is allowed here, unlike in Equals. The raw string is passed with the
            ' "Decimal" type name.
            m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Tax2_ID_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            ' The same rules apply as for the other lists: the list must not be Nothing, an
            ' empty list is ignored, and entries are not validated.
            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Tax2_ID"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Tax2_ID must be null.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IsNull()

        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Tax2_ID must not be null
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IsNotNull()

        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Tax3_ID column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' A value of zero adds no criteria. The conversion throws for a numeric string
            ' beyond the Decimal range.
            m_DataQuery.AddCriteria("Tax3_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Tax3_ID column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is allowed, so "0" gives Tax3_ID > 0. The value is passed as a string.
            m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Tax3_ID_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Tax3_ID"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Tax3_ID must be null.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IsNull()

        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Tax3_ID must not be null
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_IsNotNull()

        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Tax4_ID column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Tax4_ID_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' A value that converts to zero adds no criteria. An out-of-range numeric string
            ' throws here.
            m_DataQuery.AddCriteria("Tax4_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Tax4_ID column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Tax4_ID_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is accepted. The value is passed as the original string.
            m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Tax4_ID_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Tax4_ID"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Tax4_ID must be null.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_IsNull()

        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Tax4_ID must not be null
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_IsNotNull()

        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Tax5_ID column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Tax5_ID_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' Zero adds no criteria. A numeric string too large for Decimal throws on
            ' conversion.
            m_DataQuery.AddCriteria("Tax5_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Tax5_ID column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Tax5_ID_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is accepted. The string is passed unconverted.
            m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Tax5_ID_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Tax5_ID"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Tax5_ID must be null.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_IsNull()

        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Tax5_ID must not be null
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_IsNotNull()

        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Tax6_ID column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Tax6_ID_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' Zero adds no criteria. An out-of-range numeric string throws.
            m_DataQuery.AddCriteria("Tax6_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Tax6_ID column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Tax6_ID_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is accepted. The string is passed unconverted.
            m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Tax6_ID_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Tax6_ID"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Tax6_ID must be null.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_IsNull()

        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Tax6_ID must not be null
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_IsNotNull()

        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for VendorPartNo column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The value is passed untrimmed, even though a whitespace-only value is rejected
            ' above. No case flag is passed.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for VendorPartNo column containing the value passed in.
    ''' </summary>
    ''' <param name="value">The value to look for.</param>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for VendorPartNo column starting with the value passed in.
    ''' </summary>
    ''' <param name="value">The value to look for.</param>
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for VendorPartNo column ending with the value passed in.
    ''' </summary>
    ''' <param name="value">The value to look for.</param>
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for VendorPartNo column matching exactly the value passed in with no regard to case.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' The trailing True is the only difference from SetWhere_VendorPartNo_Equals.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria using the name of the query option and the value of the column to be queried.
    ''' </summary>
    ''' <param name="value">The value of the column to be queried.</param>
    ''' <param name="QueryOption"> Name of the query options
    '''      Equal = "E"
    '''      Contains = "C"
    '''      StartsWith = "SW"
    '''      EndsWith = "EW"
    '''      Equal with no case = "ENC"
    ''' </param>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)

        'validate data type String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The same dispatch rules as SetWhere_Unit_Name_TX apply. An unlisted code adds
            ' nothing, and an empty or Nothing option means Equals.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty or Nothing option stops here, so the ENC test below never sees it.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only the exact code "ENC" gets here. The trailing True is the only
                ' difference from the Equals call.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            ' values must not be Nothing. An empty list adds no criteria.
            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "VendorPartNo"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column VendorPartNo must be null.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNull()

        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column VendorPartNo must not be null
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IsNotNull()

        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Vendor_ID column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' A zero Vendor_ID such as "0" adds nothing, so Equals cannot find vendor 0. A
            ' numeric string outside the Decimal range throws.
            m_DataQuery.AddCriteria("Vendor_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Vendor_ID column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is accepted, so "0" adds Vendor_ID > 0. The value is passed as a string.
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Vendor_ID"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Vendor_ID must be null.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNull()

        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Vendor_ID must not be null
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IsNotNull()

        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Min_Qty_NR column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Min_Qty_NR_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' A zero minimum quantity adds no criteria, so rows with Min_Qty_NR = 0 cannot be
            ' selected through Equals. For example, "0" is ignored while "12" adds Min_Qty_NR
            ' = 12.
            m_DataQuery.AddCriteria("Min_Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Min_Qty_NR column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Min_Qty_NR_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is accepted, so "0" selects every row with a positive Min_Qty_NR. The
            ' string is passed unconverted.
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Min_Qty_NR_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Min_Qty_NR"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Min_Qty_NR must be null.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IsNull()

        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Min_Qty_NR must not be null
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IsNotNull()

        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Order_Qty_NR column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Order_Qty_NR_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' "0" or "0.0" adds nothing, because CDbl gives 0. Any other numeric string is
            ' converted to Decimal, and one outside the Decimal range throws.
            m_DataQuery.AddCriteria("Order_Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Order_Qty_NR column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Order_Qty_NR_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is accepted, unlike in Equals. The raw string is passed.
            m_DataQuery.AddCriteria("Order_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Order_Qty_NR_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Order_Qty_NR"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Order_Qty_NR must be null.
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IsNull()

        m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Order_Qty_NR must not be null
    ''' </summary>
    Public Sub SetWhere_Order_Qty_NR_IsNotNull()

        m_DataQuery.AddCriteria("Order_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Cost_Start_Time_DT column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Cost_Start_Time_DT_Equals(ByVal value As String)

        'validate data type DateTime
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            ' IsDate has already accepted the string, so this conversion does not fail. No
            ' truncation is requested, so the time part takes part in the match. A value with
            ' no time only matches rows stored at midnight.
            m_DataQuery.AddCriteria("Cost_Start_Time_DT", CType(value, DateTime), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with an inclusive range search on Cost_Start_Time_DT 
    ''' </summary>
    ''' <param name="StartValue">The low end search value (must be a date type).</param>
    ''' <param name="EndValue">The high end search value (must be a date type).</param>
    Public Sub SetWhere_Cost_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' A range given without a trunc choice always truncates the column. Use the
        ' three-argument overload with False to compare full date and time values.
        SetWhere_Cost_Start_Time_DT_Range(StartValue, EndValue, True)

    End Sub
    ''' <summary>
    ''' Add a WHERE criteria with an inclusive range search on Cost_Start_Time_DT 
    ''' </summary>
    ''' <param name="StartValue">The low end search value (must be a date type).</param>
    ''' <param name="EndValue">The high end search value (must be a date type).</param>
    ''' <param name="TruncDateField">Indicates if a trunc function should be applied on the Cost_Start_Time_DT field before range search.</param>
    Public Sub SetWhere_Cost_Start_Time_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' StartValue controls the whole method. If it is Nothing, blank or not a date, nothing
        ' is added, even when EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            'validate data type DateTime
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Cost_Start_Time_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With

            ElseIf IsDate(StartValue) Then
                ' This branch is reached when EndValue is Nothing, blank or not a date. IsDate
                ' returns False for all three. The call then becomes an equality test on
                ' StartValue alone, with the same TruncDateField setting. For example, a valid
                ' StartValue with an EndValue of "" filters on that single start date and not
                ' on an open-ended range.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Cost_Start_Time_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With

            End If


        End If

    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Cost_Start_Time_DT column matching exactly the value passed in with date trunc applied.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Cost_Start_Time_DT_DateTrunc(ByVal value As String)

        'validate data type DateTime
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            ' This is the same test as the one-date fallback of the range method with
            ' truncation on. The time of day in the column is not considered, unlike
            ' SetWhere_Cost_Start_Time_DT_Equals.
            With m_DataQuery.NewQueryCriteria
                .colname = "Cost_Start_Time_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With

        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Cost_Start_Time_DT column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Cost_Start_Time_DT_GreaterThan(ByVal value As Date)

        ' No validation is done and the criteria is always added. Date is a value type, so a
        ' caller passing Nothing sends Date.MinValue, and that is still added as the lower
        ' bound.
        m_DataQuery.AddCriteria("Cost_Start_Time_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Cost_Start_Time_DT column less than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Cost_Start_Time_DT_LessThan(ByVal value As Date)

        ' This is always added, with no validation. A Nothing argument arrives as
        ' Date.MinValue.
        m_DataQuery.AddCriteria("Cost_Start_Time_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Cost_Start_Time_DT must be null.
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_IsNull()

        ' The criteria is always added. The value argument carries nothing for a null test.
        m_DataQuery.AddCriteria("Cost_Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Cost_Start_Time_DT must not be null
    ''' </summary>
    Public Sub SetWhere_Cost_Start_Time_DT_IsNotNull()

        m_DataQuery.AddCriteria("Cost_Start_Time_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for Cost column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_Cost_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' A cost of zero adds no criteria. For example, "0.00" is ignored, while "4.50"
            ' adds Cost = 4.5 as a Decimal. An out-of-range numeric string throws on
            ' conversion.
            m_DataQuery.AddCriteria("Cost", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for Cost column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_Cost_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is accepted, so "0" selects rows with a positive Cost. The value is passed
            ' as the original string.
            m_DataQuery.AddCriteria("Cost", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Add a WHERE criteria with a list of varied values 
    ''' </summary>
    ''' <param name="values">The list of values.</param>
    Public Sub SetWhere_Cost_IN_List(ByVal values As List(Of String))

        ' make sure at least one value is passed in the list
        If values.Count > 0 Then

            ' values must not be Nothing. The entries are strings that are not checked as
            ' numbers.
            Dim oDataQueryCriteria As DataQueryCriteria
            ' create a new instance of a query critera 
            oDataQueryCriteria = DataQuery.NewQueryCriteria
            oDataQueryCriteria.colname = "Cost"
            oDataQueryCriteria.op = DataqueryOps.InQuery
            oDataQueryCriteria.StaticInValues = values
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria when column Cost must be null.
    ''' </summary>
    Public Sub SetWhere_Cost_IsNull()

        ' The criteria is always added. Calling this with any Cost value filter adds both
        ' tests side by side.
        m_DataQuery.AddCriteria("Cost", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria where column Cost must not be null
    ''' </summary>
    Public Sub SetWhere_Cost_IsNotNull()

        m_DataQuery.AddCriteria("Cost", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    '----------------------------------------------------------------------------------------------------------------------
    ''' <summary>
    ''' Add a WHERE criteria for NewCost column matching exactly the value passed in.
    ''' </summary>
    ''' <param name="value">The value to match.</param>
    Public Sub SetWhere_NewCost_Equals(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then

            ' A zero new cost adds no criteria. For example, "0" is ignored, while "2.25" adds
            ' NewCost = 2.25.
            m_DataQuery.AddCriteria("NewCost", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Add a WHERE criteria for NewCost column greater than the value passed in.
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    Public Sub SetWhere_NewCost_GreaterThan(ByVal value As String)

        'validate data type Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then

            ' Zero is accepted, and the string is passed unconverted.
            m_DataQuery.AddCriteria("NewCost", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

End Class
