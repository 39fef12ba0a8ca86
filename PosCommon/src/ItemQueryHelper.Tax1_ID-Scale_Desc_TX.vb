' Builds WHERE-clause criteria for item queries on three tax ID columns (Tax1_ID, Tax2_ID,
' Tax3_ID), five single-character flag columns, PLU_TX and Scale_Desc_TX. Each public method
' checks its input and then adds one criterion to the query object held by the BaseQueryHelper
' base class, through m_DataQuery.AddCriteria or, for list filters, through a criteria object from
' DataQuery.NewQueryCriteria. Methods whose input is null, empty or whitespace-only return without
' changing the query, so callers can pass raw form fields without checking them first. The methods
' share only that query object. Callers can combine any number of them before the query runs.
Imports GalriVik

Partial Public Class ItemQueryHelper
    Inherits BaseQueryHelper


    '/*	Tax1_ID	        BIGINT (38,0)	*/

    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)

        ' Null, empty and whitespace-only input leave the query unchanged. The Trim result is used
        ' only for this test, so the value passed on keeps any surrounding spaces.
        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' IsNumeric decides whether the text is a number, but the original string, not a
                ' converted number, goes to AddCriteria with the "Decimal" type name. Unlike the
                ' Equals methods further down, this path has no zero check, so "0" gives a
                ' "greater than 0" criterion.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    '		'5. DataQueryOps EqualsInList:   To generate a WHERE Statement like:   WHERE [atablehere].[field2here] IN (value1, value2 ...)
    Public Sub SetWhere_Tax1_ID_IN_List(ByVal values As List(Of String))

        ' Reading Count on a Nothing list throws NullReferenceException, so callers must pass a
        ' list. An empty list returns with nothing touched, so an empty selection does not become
        ' an IN () clause.
        If values.Count > 0 Then
            Dim sStaticInValue As DataQueryCriteria
            ' The IN criterion is set up on the object that the base class's
            ' DataQuery.NewQueryCriteria returns, not through AddCriteria. The column name,
            ' operator and values are assigned to that object one field at a time.
            sStaticInValue = MyBase.DataQuery.NewQueryCriteria
            sStaticInValue.colname = "Tax1_ID"
            sStaticInValue.op = DataqueryOps.InQuery
            ' The caller's List is stored by reference, not copied. Adding or removing items after
            ' this call changes what the criterion holds.
            sStaticInValue.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null tests take no operand, so String.Empty is passed as the value. "Decimal" matches the
    ''' type name the other Tax1_ID methods use.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Tax1_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax1_ID_IsNotNull()
        ' Mirror of the IsNull method above. No input is checked, so each call adds another
        ' criterion.
        Me.m_DataQuery.AddCriteria("Tax1_ID", [String].Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '/*	Tax2_ID	        BIGINT (38,0)	*/

    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)

        ' Same guard chain as the other methods: null, empty or blank text adds no criterion.
        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' Zero is treated as "no filter": "0", "0.00" or " 0 " all pass IsNumeric but
                    ' convert to 0 and are skipped. So a caller cannot select rows whose Tax2_ID
                    ' equals 0 with this method.
                    If CDbl(value) <> 0 Then
                        ' Unlike GreaterThan, the value is converted with CDec before it is
                        ' stored. For example, " 42 " passes both guards and is stored as the
                        ' Decimal 42, without the spaces.
                        Me.m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
        Return
    End Sub


    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' Same behaviour as Tax1_ID GreaterThan: the untrimmed numeric string is
                    ' stored as is, and zero is allowed.
                    Me.m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    '		'5. DataQueryOps EqualsInList:   To generate a WHERE Statement like:   WHERE [atablehere].[field2here] IN (value1, value2 ...)
    Public Sub SetWhere_Tax2_ID_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws when Count is read. An empty list adds no IN criterion.
        If values.Count > 0 Then
            Dim sStaticInValue As DataQueryCriteria
            sStaticInValue = MyBase.DataQuery.NewQueryCriteria
            sStaticInValue.colname = "Tax2_ID"
            sStaticInValue.op = DataqueryOps.InQuery
            ' The list reference is shared with the caller, as in the Tax1_ID version.
            sStaticInValue.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax2_ID_IsNull()
        ' No operand is needed, so String.Empty is passed with the "Decimal" type name.
        Me.m_DataQuery.AddCriteria("Tax2_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax2_ID_IsNotNull()
        ' Adds a fresh NOT NULL criterion on every call, with no input to check.
        Me.m_DataQuery.AddCriteria("Tax2_ID", [String].Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '/*	Tax3_ID	        BIGINT (38,0)	*/

    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)

        ' Blank or whitespace input returns early, leaving the query as it was.
        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' Skips zero values, as the Tax2_ID Equals does. For example, "0" adds
                    ' nothing, while "7" adds Tax3_ID = 7 after CDec.
                    If CDbl(value) <> 0 Then
                        Me.m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
        Return
    End Sub


    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' GreaterThan keeps the raw string and has no zero check, so "0" here does add
                    ' a "> 0" criterion, unlike the Equals method above.
                    Me.m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub

    '		'5. DataQueryOps EqualsInList:   To generate a WHERE Statement like:   WHERE [atablehere].[field2here] IN (value1, value2 ...)
    Public Sub SetWhere_Tax3_ID_IN_List(ByVal values As List(Of String))

        ' Count throws on Nothing. Zero items means no criterion is built.
        If values.Count > 0 Then
            Dim sStaticInValue As DataQueryCriteria
            sStaticInValue = MyBase.DataQuery.NewQueryCriteria
            sStaticInValue.colname = "Tax3_ID"
            sStaticInValue.op = DataqueryOps.InQuery
            ' The caller's list object itself becomes the IN values.
            sStaticInValue.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Tax3_ID_IsNull()
        ' Null checks pass String.Empty because there is no comparison value.
        Me.m_DataQuery.AddCriteria("Tax3_ID", [String].Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax3_ID_IsNotNull()
        ' Unconditional, like the other null tests.
        Me.m_DataQuery.AddCriteria("Tax3_ID", [String].Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '/*	Discontinued_YN	        VARCHAR (1)	*/

    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)

        ' Whitespace-only values such as "  " are rejected, but a value like " Y" is passed on
        ' untrimmed, spaces included.
        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' This uses the three-argument AddCriteria overload, with no type name and no
                ' trailing flag. The EqualsNoCase method below uses the same operator but passes
                ' "String" and True.
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Contains, StartsWith, EndsWith and EqualsNoCase all pass the "String" type name
                ' and True as the last argument.
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same guard and argument shape as Contains; only the operator differs.
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same argument pattern as StartsWith, with the EndsWith operator.
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' The same _Equals operator as the Equals method, but through the five-argument
                ' overload with True, the flag the Contains-style methods also pass.
                Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub


    ''' <summary>
    ''' Chooses the operator from a short code: "C" for contains, "E" or empty for equals without
    ''' the flag, "SW" for starts with, "EW" for ends with, "ENC" for equals with the flag. The code
    ''' comparison is case-sensitive, and any other code, such as "c" or "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If
        Return
    End Sub


    '		'5. DataQueryOps EqualsInList:   To generate a WHERE Statement like:   WHERE [atablehere].[field2here] IN (value1, value2 ...)
    Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As List(Of String))

        ' Throws on a Nothing list. An empty list is a no-op.
        If values.Count > 0 Then
            Dim sStaticInValue As DataQueryCriteria
            sStaticInValue = MyBase.DataQuery.NewQueryCriteria
            sStaticInValue.colname = "Discontinued_YN"
            sStaticInValue.op = DataqueryOps.InQuery
            ' Stores the caller's list reference directly, so the IN values follow later changes
            ' to that list.
            sStaticInValue.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Discontinued_YN_IsNull()
        ' The flag columns use "String" as the type name for null tests, where the tax columns use
        ' "Decimal".
        Me.m_DataQuery.AddCriteria("Discontinued_YN", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Discontinued_YN", [String].Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '/*	TransmitToScale_YN	        VARCHAR (1)	*/

    Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Three-argument overload: no type name, no flag. This is the only
                ' TransmitToScale_YN filter built that way.
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Contains with the "String" type and True flag, skipped for blank input.
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Equality again, but with the True flag that the plain Equals method omits.
                Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub


    Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' Dispatch by code as for Discontinued_YN. An unrecognised or lower-case code
                ' leaves the query unchanged without raising an error.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If
        Return
    End Sub


    '		'5. DataQueryOps EqualsInList:   To generate a WHERE Statement like:   WHERE [atablehere].[field2here] IN (value1, value2 ...)
    Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws NullReferenceException. An empty list builds no criterion.
        If values.Count > 0 Then
            Dim sStaticInValue As DataQueryCriteria
            sStaticInValue = MyBase.DataQuery.NewQueryCriteria
            sStaticInValue.colname = "TransmitToScale_YN"
            sStaticInValue.op = DataqueryOps.InQuery
            sStaticInValue.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_TransmitToScale_YN_IsNull()
        ' Null test with String.Empty as the unused operand.
        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", [String].Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '/*	CalculateQtyFromPrice_YN	        VARCHAR (1)	*/

    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Blank values are skipped. Otherwise, the untrimmed value goes in through the
                ' short overload.
                Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Contains variant: the value plus "String" and True.
                Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Same operator as Equals, but with the flag set.
                Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub


    Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' Codes run through the same chain as the other flag columns. For example, ("Y",
                ' "EW") adds an EndsWith criterion, ("Y", "") an equals criterion without the
                ' flag, and ("Y", "Z") nothing.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' The String.Empty test in this condition is never the one that matches,
                    ' because empty codes leave at the "E" branch.
                    Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If
        Return
    End Sub


    '		'5. DataQueryOps EqualsInList:   To generate a WHERE Statement like:   WHERE [atablehere].[field2here] IN (value1, value2 ...)
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(ByVal values As List(Of String))

        ' Count is read first, so Nothing throws. Zero items returns quietly.
        If values.Count > 0 Then
            Dim sStaticInValue As DataQueryCriteria
            sStaticInValue = MyBase.DataQuery.NewQueryCriteria
            sStaticInValue.colname = "CalculateQtyFromPrice_YN"
            sStaticInValue.op = DataqueryOps.InQuery
            sStaticInValue.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        ' No operand for IS NULL, so String.Empty is passed.
        Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", [String].Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '/*	SendSpecialPrices_YN	        VARCHAR (1)	*/

    Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' The plain Equals path uses the overload without type name or flag.
                Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Blank input is filtered out before any criterion is built.
                Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Flagged equality, identical in arguments to the "ENC" code of the combined
                ' method.
                Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub


    Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' An empty or whitespace value stops the method before the code is looked at, so
                ' even a valid code adds nothing for blank input.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Only the literal "ENC" lands here. An empty QueryOption was handled by the
                    ' "E" branch.
                    Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If
        Return
    End Sub


    '		'5. DataQueryOps EqualsInList:   To generate a WHERE Statement like:   WHERE [atablehere].[field2here] IN (value1, value2 ...)
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds no IN criterion.
        If values.Count > 0 Then
            Dim sStaticInValue As DataQueryCriteria
            sStaticInValue = MyBase.DataQuery.NewQueryCriteria
            sStaticInValue.colname = "SendSpecialPrices_YN"
            sStaticInValue.op = DataqueryOps.InQuery
            sStaticInValue.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        ' The null test passes String.Empty and "String".
        Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("SendSpecialPrices_YN", [String].Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '/*	PLU_TX	        VARCHAR (5)	*/

    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' PLU_TX is a five-character text column. This Equals passes the untrimmed text
                ' through the short overload, so " 1234" and "1234" are stored as different
                ' values.
                Me.m_DataQuery.AddCriteria("PLU_TX", value, DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Contains on PLU_TX with the "String" type and True flag.
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' EndsWith variant; for example "34" would be stored with the EndsWith operator
                ' and the flag.
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub


    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' The combined PLU_TX filter uses the same code table as the flag columns. Code
                ' matching is exact and case-sensitive.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Reached only for "ENC". This is the same call the standalone EqualsNoCase
                    ' makes.
                    Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If
        Return
    End Sub


    '		'5. DataQueryOps EqualsInList:   To generate a WHERE Statement like:   WHERE [atablehere].[field2here] IN (value1, value2 ...)
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))

        ' Throws on Nothing. Skips work for an empty list.
        If values.Count > 0 Then
            Dim sStaticInValue As DataQueryCriteria
            sStaticInValue = MyBase.DataQuery.NewQueryCriteria
            sStaticInValue.colname = "PLU_TX"
            sStaticInValue.op = DataqueryOps.InQuery
            sStaticInValue.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_PLU_TX_IsNull()
        ' Null test; String.Empty stands in for the absent operand.
        Me.m_DataQuery.AddCriteria("PLU_TX", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_PLU_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("PLU_TX", [String].Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '/*	Override_Desc_YN	        VARCHAR (1)	*/

    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Short-overload equality, guarded against null, empty and blank input.
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Contains with the True flag, skipped for blank input.
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Equality through the five-argument overload with the flag set.
                Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub


    Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then

                ' Code dispatch as for the other columns. Blank values are rejected before any
                ' code is checked.
                If QueryOption = "C" Then
                    Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' Only the exact "ENC" code reaches this branch.
                    Me.m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If
        Return
    End Sub


    '		'5. DataQueryOps EqualsInList:   To generate a WHERE Statement like:   WHERE [atablehere].[field2here] IN (value1, value2 ...)
    Public Sub SetWhere_Override_Desc_YN_IN_List(ByVal values As List(Of String))

        ' Nothing throws on Count. An empty list leaves everything unchanged.
        If values.Count > 0 Then
            Dim sStaticInValue As DataQueryCriteria
            sStaticInValue = MyBase.DataQuery.NewQueryCriteria
            sStaticInValue.colname = "Override_Desc_YN"
            sStaticInValue.op = DataqueryOps.InQuery
            sStaticInValue.StaticInValues = values
        End If

    End Sub

    Public Sub SetWhere_Override_Desc_YN_IsNull()
        ' IS NULL with String.Empty and the "String" type name.
        Me.m_DataQuery.AddCriteria("Override_Desc_YN", [String].Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Override_Desc_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Override_Desc_YN", [String].Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '/*	Scale_Desc_TX	        VARCHAR (50)	*/

    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Scale_Desc_TX is text up to 50 characters. Equality passes the value untrimmed
                ' through the short overload.
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, DataqueryOps._Equals)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Contains on the description with "String" and True. For example, "apple" is
                ' stored as a contains criterion.
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' StartsWith variant with the same guard and flag as Contains.
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' EndsWith variant. Blank or whitespace input is ignored.
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
        Return
    End Sub

    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)

        If Not String.IsNullOrEmpty(value) Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Equality with the True flag, as in every other EqualsNoCase method here.
                Me.m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
        Return
    End Sub


End Class
