''' <summary>
''' V_Nutrition_Fact table Query Helper class
''' Table View for Nutrition_Fact 
''' </summary>
Public Class V_NutritionFactQueryHelper : Inherits GalriVik.BaseQueryHelper


    ''' <summary>
    ''' Sets the Where Clause for Item_ID with the values as one IN list
    ''' </summary>
    ''' <param name="values">Query filter values List</param>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        ' This is the same body as SetWhere_Item_ID_IN_List. An empty list leaves the query
        ' untouched. A Nothing list throws NullReferenceException at Count, so callers must
        ' pass a list. The criterion comes from DataQuery.NewQueryCriteria and is filled in
        ' field by field rather than through AddCriteria.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Item_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery

            '------------- Value list for IN clause
            dqc.StaticInValues = values
            '------------- Value list for IN clause
        End If
    End Sub


    Sub New()
        MyBase.New()

        ' Every query from this helper is ordered by Sort_Order_TX unless a caller changes
        ' OrderBy later. It is set after MyBase.New, so it replaces any order the base
        ' constructor may have set.
        Me.OrderBy = "Sort_Order_TX"

    End Sub

    ''' <summary>
    ''' Sets the Where Nutrition_Facts_ID_Equals Clause for the Query 
    ''' Target SQL - PK = Value of Nutrition_Facts_ID 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Nutrition_Facts_ID_Equals(ByVal value As String)
        ' A filter is added only for non-blank numeric text whose value is not zero. "0",
        ' "0.00" and "   " all add nothing, so an ID of zero cannot be searched for through
        ' this method. The order of the AndAlso tests matters: Trim would throw on Nothing,
        ' and CDbl would throw on text that IsNumeric rejects.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted to Decimal before it is stored, so "42" and "42.0" give
            ' the same criterion.
            m_DataQuery.AddCriteria("Nutrition_Facts_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Nutrition_Facts_ID_GreaterThan Clause for the Query 
    ''' Target SQL - PK > Value of Nutrition_Facts_ID 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Nutrition_Facts_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, zero is accepted here, so "0" yields a filter for Nutrition_Facts_ID
        ' above zero. The original string is passed unconverted, with "Decimal" naming the
        ' column type.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Nutrition_Facts_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Nutrition_Facts_ID_IN_List for the Query 
    ''' Target SQL - PK IN List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Nutrition_Facts_ID_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. The values stay
        ' strings even though the column is treated as Decimal elsewhere, and no numeric check
        ' is made on them.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Nutrition_Facts_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Nutrition_Facts_ID_IsNull for the Query 
    ''' Target SQL - Nutrition_Facts_ID any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Nutrition_Facts_ID_IsNull()
        ' There is no guard, so every call adds another criterion. String.Empty only fills the
        ' value argument, and the NULLVALUE operator carries the meaning. Nothing here stops a
        ' caller from also adding IsNotNull for the same column.
        m_DataQuery.AddCriteria("Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Nutrition_Facts_ID_IsNotNull for the Query 
    ''' Target SQL - Nutrition_Facts_ID any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Nutrition_Facts_ID_IsNotNull()
        ' Unconditional. Combined with an Equals filter on the same column, this adds a second
        ' criterion rather than replacing the first.
        m_DataQuery.AddCriteria("Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Item_ID_Equals Clause for the Query 
    ''' Target SQL - Value of Item_ID 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Only non-blank, numeric, non-zero text adds a filter. An Item_ID of zero is treated
        ' the same as no input. Nothing and non-numeric text are rejected before Trim or CDbl
        ' can throw.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Decimal conversion makes "7" and "7.00" produce the same criterion.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Item_ID_GreaterThan Clause for the Query 
    ''' Target SQL - PK > Value of Item_ID 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Zero passes this guard, unlike in Equals. The value stays as the caller's string
        ' rather than being converted with CDec.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Item_ID_IN_List for the Query 
    ''' Target SQL - PK IN List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. No per-element check
        ' is made, so blank or non-numeric entries are kept.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Item_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Item_ID_IsNull for the Query 
    ''' Target SQL - Item_ID any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Item_ID_IsNull()
        ' Unconditional. The empty string only fills the value argument, and the operator
        ' decides the test.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Item_ID_IsNotNull for the Query 
    ''' Target SQL - Item_ID any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Item_ID_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_ID_Equals Clause for the Query 
    ''' Target SQL - PK = Value of Ref_Nutrition_Facts_ID 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_Equals(ByVal value As String)
        ' Only non-blank, numeric, non-zero text adds a filter, so zero is indistinguishable
        ' from no input. Because of the short-circuit order, Nothing never reaches Trim and
        ' bad text never reaches CDbl.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Decimal conversion makes equivalent numeric strings produce one criterion.
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_ID_GreaterThan Clause for the Query 
    ''' Target SQL - PK > Value of Ref_Nutrition_Facts_ID 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_GreaterThan(ByVal value As String)
        ' Zero passes here, unlike in Equals. The text is handed over unconverted.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Ref_Nutrition_Facts_ID_IN_List for the Query 
    ''' Target SQL - PK IN List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. The entries are not
        ' validated as numbers.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Ref_Nutrition_Facts_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Ref_Nutrition_Facts_ID_IsNull for the Query 
    ''' Target SQL - Ref_Nutrition_Facts_ID any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IsNull()
        ' Unconditional. String.Empty only fills the value argument for the NULLVALUE test.
        m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Ref_Nutrition_Facts_ID_IsNotNull for the Query 
    ''' Target SQL - Ref_Nutrition_Facts_ID any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_ID_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Ref_Nutrition_Facts_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Value_TX_Equals Clause for the Query 
    ''' Target SQL - Value_TX = 'Value of Value_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_TX_Equals(ByVal value As String)
        ' Blank or whitespace-only input adds no filter, so an empty search box leaves the
        ' column unconstrained. The guard trims only for the test, and the untrimmed value is
        ' what gets stored, so " abc" keeps its leading space.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_TX_Contains Clause for the Query 
    ''' Target SQL - Value_TX like '%Value of Value_TX%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_TX_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument, and StartsWith,
        ' EndsWith and EqualsNoCase share it.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_TX_StartsWith Clause for the Query 
    ''' Target SQL - Value_TX like 'Value of Value_TX%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_TX_StartsWith(ByVal value As String)
        ' Blank input adds nothing. The value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_TX_EndsWith Clause for the Query 
    ''' Target SQL - Value_TX like '%Value of Value_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_TX_EndsWith(ByVal value As String)
        ' Blank input adds nothing. The value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Value_TX_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Value_TX) = 'VALUE OF Value_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_TX_EqualsNoCase(ByVal value As String)
        ' This is identical to SetWhere_Value_TX_Equals except for the trailing True argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Value_TX
    ''' Target SQL e.g. Value_TX 'Value_TX*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Value_TX </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' An option code that no branch lists adds nothing and raises no error. A Nothing
            ' QueryOption compares equal to String.Empty under VB string rules, so it takes
            ' the E branch below. The blank-value guard above applies to every option.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is tested here first, so a blank QueryOption means plain
                ' Equals without the trailing True argument.
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because an empty option has already matched the E
                ' branch above. This differs from E only in the trailing True argument.
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_TX_IN_List Clause for the Query 
    ''' Target SQL - Value_TX IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_TX_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Blank entries are
        ' not removed, unlike the blank-value guard used by the single-value methods.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Value_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_TX_IsNull Clause for the Query 
    ''' Target SQL - Value_TX any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_TX_IsNull()
        ' Unconditional. For a text column this tests for null only, and an empty string
        ' stored in Value_TX is a separate value.
        m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Value_TX_IsNotNull Clause for the Query 
    ''' Target SQL - Value_TX any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_TX_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_TX_Equals Clause for the Query 
    ''' Target SQL - Percentage_Value_TX = 'Value of Percentage_Value_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_TX_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. The stored value is the untrimmed original.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_TX_Contains Clause for the Query 
    ''' Target SQL - Percentage_Value_TX like '%Value of Percentage_Value_TX%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_TX_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_TX_StartsWith Clause for the Query 
    ''' Target SQL - Percentage_Value_TX like 'Value of Percentage_Value_TX%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_TX_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_TX_EndsWith Clause for the Query 
    ''' Target SQL - Percentage_Value_TX like '%Value of Percentage_Value_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_TX_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Percentage_Value_TX_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Percentage_Value_TX) = 'VALUE OF Percentage_Value_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_TX_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Percentage_Value_TX_Equals only by the trailing True
        ' argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Percentage_Value_TX
    ''' Target SQL e.g. Percentage_Value_TX 'Percentage_Value_TX*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Percentage_Value_TX </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Percentage_Value_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_TX_IN_List Clause for the Query 
    ''' Target SQL - Percentage_Value_TX IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_TX_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are kept
        ' exactly as given, with no trimming.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Percentage_Value_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_TX_IsNull Clause for the Query 
    ''' Target SQL - Percentage_Value_TX any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_TX_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Percentage_Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_TX_IsNotNull Clause for the Query 
    ''' Target SQL - Percentage_Value_TX any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_TX_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Percentage_Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_DT_Equals Clause for the Query 
    ''' Target SQL - Creat_DT = #Value of Creat_DT#
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Plain equality keeps the time part, so "2020-05-01 14:30" matches only that instant.
        ' SetWhere_Creat_DT_DateTrunc sets TruncDate for whole-day matches. Parsing follows
        ' the current culture.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''Sets the Where Creat_DT_Range Clause for the Query 
    '''Target SQL - Creat_DT between '12/12/2008' And '12/12/2008'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Truncation is on by default. Callers who need exact timestamps must use the
        ' three-argument overload with False.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    '''Sets the Where Creat_DT_Range Clause for the Query 
    '''Target SQL - Creat_DT between '12/12/2008' And '12/12/2008'
    ''' </summary>
    ''' <param name="TruncDateField">Truncate the Time part of the Datavalue in case if the underlying database supports Date, DateTime type</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' No filter is added unless StartValue is non-blank. An EndValue on its own is
        ' ignored. IsDate and CDate use the current culture, so "03/04/2020" can be read as
        ' either month-first or day-first depending on the thread culture.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must parse for a BETWEEN. IsDate(Nothing) is False, so a Nothing or
            ' blank EndValue falls through to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "Creat_DT"
                ' The start goes into value and the end into Endvalue. Nothing here checks
                ' that the start is not later than the end.
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = GalriVik.DataqueryOps.BETWEEN
                ' Truncation follows the caller here. The two-argument overload always passes
                ' True.
                dqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' With only a usable start (for example an end of "" or "n/a"), the range
                ' becomes an equality on the start date, using the same truncation flag.
                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "Creat_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    '''Sets the Where Creat_DT_DateTrunc Clause for the Query
    '''compares the date part of the input parameter with truncated date part of the the underlying database data field value
    ''' </summary>
    ''' <param name="value">Date value for comparison</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' This is the same equality as SetWhere_Creat_DT_Equals, but with TruncDate forced on
        ' and the data type set explicitly. Blank or unparseable text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "Creat_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_DT_GreaterThan Clause for the Query 
    ''' Target SQL - Creat_DT > #Value of Creat_DT#
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' The parameter is a DateTime, so there is no parse check and nothing is skipped. Even
        ' DateTime.MinValue, the default of an unset DateTime, is added as a filter.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_DT_LessThan Clause for the Query 
    ''' Target SQL - Creat_DT &lt; #Value of Creat_DT#
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' There is no guard here either: any DateTime, including DateTime.MinValue, becomes a
        ' criterion. The bound is strict, so the given instant itself is excluded.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_DT_IsNull Clause for the Query 
    ''' Target SQL - Creat_DT any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' Unconditional. String.Empty fills the value argument even though the column is a
        ' DateTime, because the operator needs no value.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_DT_IsNotNull Clause for the Query 
    ''' Target SQL - Creat_DT any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_BY_Equals Clause for the Query 
    ''' Target SQL - Creat_BY = 'Value of Creat_BY'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. The stored value is the untrimmed original.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_BY_Contains Clause for the Query 
    ''' Target SQL - Creat_BY like '%Value of Creat_BY%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_BY_StartsWith Clause for the Query 
    ''' Target SQL - Creat_BY like 'Value of Creat_BY%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_BY_EndsWith Clause for the Query 
    ''' Target SQL - Creat_BY like '%Value of Creat_BY'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Creat_BY_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Creat_BY) = 'VALUE OF Creat_BY'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Creat_BY_Equals only by the trailing True argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Creat_BY
    ''' Target SQL e.g. Creat_BY 'Creat_BY*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Creat_BY </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_BY_IN_List Clause for the Query 
    ''' Target SQL - Creat_BY IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Creat_BY"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_BY_IsNull Clause for the Query 
    ''' Target SQL - Creat_BY any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Creat_BY_IsNotNull Clause for the Query 
    ''' Target SQL - Creat_BY any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_DT_Equals Clause for the Query 
    ''' Target SQL - Mod_DT = #Value of Mod_DT#
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Plain equality keeps the time part. Use SetWhere_Mod_DT_DateTrunc to match anywhere
        ' within a day. Parsing follows the current culture.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''Sets the Where Mod_DT_Range Clause for the Query 
    '''Target SQL - Mod_DT between '12/12/2008' And '12/12/2008'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Truncation is on by default. Callers who need exact timestamps must use the
        ' three-argument overload with False.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    '''Sets the Where Mod_DT_Range Clause for the Query 
    '''Target SQL - Mod_DT between '12/12/2008' And '12/12/2008'
    ''' </summary>
    ''' <param name="TruncDateField">Truncate the Time part of the Datavalue in case if the underlying database supports Date, DateTime type</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' No filter is added unless StartValue is non-blank. An EndValue on its own is
        ' ignored. IsDate and CDate use the current culture, so a day-month order mismatch
        ' changes which dates are matched.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both ends must parse for a BETWEEN. IsDate(Nothing) is False, so a Nothing or
            ' blank EndValue falls through to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "Mod_DT"
                ' The start goes into value and the end into Endvalue. Nothing here checks
                ' that the start is not later than the end.
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = GalriVik.DataqueryOps.BETWEEN
                ' Truncation follows the caller here. The two-argument overload always passes
                ' True.
                dqc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' With only a usable start, the range becomes an equality on the start date,
                ' using the same truncation flag.
                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                dqc.colname = "Mod_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    '''Sets the Where Mod_DT_DateTrunc Clause for the Query
    '''compares the date part of the input parameter with truncated date part of the the underlying database data field value
    ''' </summary>
    ''' <param name="value">Date value for comparison</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' This is the same equality as SetWhere_Mod_DT_Equals, but with TruncDate forced on
        ' and the data type set explicitly. Blank or unparseable text adds nothing.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            dqc.colname = "Mod_DT"
            dqc.value = CDate(value)
            dqc.op = GalriVik.DataqueryOps._Equals
            dqc.TruncDate = True
            dqc.DataType = "DateTime"

        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_DT_GreaterThan Clause for the Query 
    ''' Target SQL - Mod_DT > #Value of Mod_DT#
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' No parse check and no skip: any DateTime, including DateTime.MinValue, is added as a
        ' filter.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_DT_LessThan Clause for the Query 
    ''' Target SQL - Mod_DT &lt; #Value of Mod_DT#
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' Every call adds a criterion, even for a default DateTime. The bound is strict.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_DT_IsNull Clause for the Query 
    ''' Target SQL - Mod_DT any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Unconditional. String.Empty fills the value argument of a DateTime criterion,
        ' because the operator needs no value.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_DT_IsNotNull Clause for the Query 
    ''' Target SQL - Mod_DT any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_BY_Equals Clause for the Query 
    ''' Target SQL - Mod_BY = 'Value of Mod_BY'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. The stored value is the untrimmed original.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_BY_Contains Clause for the Query 
    ''' Target SQL - Mod_BY like '%Value of Mod_BY%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_BY_StartsWith Clause for the Query 
    ''' Target SQL - Mod_BY like 'Value of Mod_BY%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_BY_EndsWith Clause for the Query 
    ''' Target SQL - Mod_BY like '%Value of Mod_BY'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Mod_BY_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Mod_BY) = 'VALUE OF Mod_BY'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Mod_BY_Equals only by the trailing True argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Mod_BY
    ''' Target SQL e.g. Mod_BY 'Mod_BY*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Mod_BY </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_BY_IN_List Clause for the Query 
    ''' Target SQL - Mod_BY IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Mod_BY"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_BY_IsNull Clause for the Query 
    ''' Target SQL - Mod_BY any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Mod_BY_IsNotNull Clause for the Query 
    ''' Target SQL - Mod_BY any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Activ_YN_Equals Clause for the Query 
    ''' Target SQL - Activ_YN = 'Value of Activ_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. Any non-blank text is accepted, not only
        ' particular flag values.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Activ_YN_Contains Clause for the Query 
    ''' Target SQL - Activ_YN like '%Value of Activ_YN%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Activ_YN_StartsWith Clause for the Query 
    ''' Target SQL - Activ_YN like 'Value of Activ_YN%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Activ_YN_EndsWith Clause for the Query 
    ''' Target SQL - Activ_YN like '%Value of Activ_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Activ_YN_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Activ_YN) = 'VALUE OF Activ_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Activ_YN_Equals only by the trailing True argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Activ_YN
    ''' Target SQL e.g. Activ_YN 'Activ_YN*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Activ_YN </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Activ_YN_IN_List Clause for the Query 
    ''' Target SQL - Activ_YN IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Activ_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Activ_YN_IsNull Clause for the Query 
    ''' Target SQL - Activ_YN any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Activ_YN_IsNotNull Clause for the Query 
    ''' Target SQL - Activ_YN any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Name_TX_Equals Clause for the Query 
    ''' Target SQL - Ref_Name_TX = 'Value of Ref_Name_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Name_TX_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. The stored value is the untrimmed original.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Name_TX_Contains Clause for the Query 
    ''' Target SQL - Ref_Name_TX like '%Value of Ref_Name_TX%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Name_TX_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Name_TX_StartsWith Clause for the Query 
    ''' Target SQL - Ref_Name_TX like 'Value of Ref_Name_TX%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Name_TX_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Name_TX_EndsWith Clause for the Query 
    ''' Target SQL - Ref_Name_TX like '%Value of Ref_Name_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Name_TX_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Ref_Name_TX_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Ref_Name_TX) = 'VALUE OF Ref_Name_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Name_TX_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Ref_Name_TX_Equals only by the trailing True argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Ref_Name_TX
    ''' Target SQL e.g. Ref_Name_TX 'Ref_Name_TX*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Ref_Name_TX </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Ref_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Name_TX_IN_List Clause for the Query 
    ''' Target SQL - Ref_Name_TX IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Name_TX_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Ref_Name_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Name_TX_IsNull Clause for the Query 
    ''' Target SQL - Ref_Name_TX any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Name_TX_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Ref_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Name_TX_IsNotNull Clause for the Query 
    ''' Target SQL - Ref_Name_TX any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Name_TX_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Ref_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Value_YN_Equals Clause for the Query 
    ''' Target SQL - Value_YN = 'Value of Value_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_YN_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. Any non-blank text is accepted as the flag
        ' value.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_YN_Contains Clause for the Query 
    ''' Target SQL - Value_YN like '%Value of Value_YN%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_YN_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_YN_StartsWith Clause for the Query 
    ''' Target SQL - Value_YN like 'Value of Value_YN%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_YN_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_YN_EndsWith Clause for the Query 
    ''' Target SQL - Value_YN like '%Value of Value_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_YN_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Value_YN_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Value_YN) = 'VALUE OF Value_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_YN_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Value_YN_Equals only by the trailing True argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Value_YN
    ''' Target SQL e.g. Value_YN 'Value_YN*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Value_YN </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_YN_IN_List Clause for the Query 
    ''' Target SQL - Value_YN IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_YN_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Value_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Value_YN_IsNull Clause for the Query 
    ''' Target SQL - Value_YN any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_YN_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Value_YN_IsNotNull Clause for the Query 
    ''' Target SQL - Value_YN any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Value_YN_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_YN_Equals Clause for the Query 
    ''' Target SQL - Percentage_Value_YN = 'Value of Percentage_Value_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_YN_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. Any non-blank text is accepted.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_YN_Contains Clause for the Query 
    ''' Target SQL - Percentage_Value_YN like '%Value of Percentage_Value_YN%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_YN_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_YN_StartsWith Clause for the Query 
    ''' Target SQL - Percentage_Value_YN like 'Value of Percentage_Value_YN%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_YN_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_YN_EndsWith Clause for the Query 
    ''' Target SQL - Percentage_Value_YN like '%Value of Percentage_Value_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_YN_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Percentage_Value_YN_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Percentage_Value_YN) = 'VALUE OF Percentage_Value_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_YN_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Percentage_Value_YN_Equals only by the trailing True
        ' argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Percentage_Value_YN
    ''' Target SQL e.g. Percentage_Value_YN 'Percentage_Value_YN*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Percentage_Value_YN </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Percentage_Value_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_YN_IN_List Clause for the Query 
    ''' Target SQL - Percentage_Value_YN IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_YN_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Percentage_Value_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_YN_IsNull Clause for the Query 
    ''' Target SQL - Percentage_Value_YN any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_YN_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Percentage_Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Percentage_Value_YN_IsNotNull Clause for the Query 
    ''' Target SQL - Percentage_Value_YN any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Percentage_Value_YN_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Percentage_Value_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Unit_Of_Measure_TX_Equals Clause for the Query 
    ''' Target SQL - Unit_Of_Measure_TX = 'Value of Unit_Of_Measure_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Unit_Of_Measure_TX_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. The stored value is the untrimmed original.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Unit_Of_Measure_TX_Contains Clause for the Query 
    ''' Target SQL - Unit_Of_Measure_TX like '%Value of Unit_Of_Measure_TX%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Unit_Of_Measure_TX_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Unit_Of_Measure_TX_StartsWith Clause for the Query 
    ''' Target SQL - Unit_Of_Measure_TX like 'Value of Unit_Of_Measure_TX%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Unit_Of_Measure_TX_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Unit_Of_Measure_TX_EndsWith Clause for the Query 
    ''' Target SQL - Unit_Of_Measure_TX like '%Value of Unit_Of_Measure_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Unit_Of_Measure_TX_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Unit_Of_Measure_TX_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Unit_Of_Measure_TX) = 'VALUE OF Unit_Of_Measure_TX'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Unit_Of_Measure_TX_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Unit_Of_Measure_TX_Equals only by the trailing True
        ' argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Unit_Of_Measure_TX
    ''' Target SQL e.g. Unit_Of_Measure_TX 'Unit_Of_Measure_TX*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Unit_Of_Measure_TX </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Unit_Of_Measure_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Unit_Of_Measure_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Unit_Of_Measure_TX_IN_List Clause for the Query 
    ''' Target SQL - Unit_Of_Measure_TX IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Unit_Of_Measure_TX_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Unit_Of_Measure_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Unit_Of_Measure_TX_IsNull Clause for the Query 
    ''' Target SQL - Unit_Of_Measure_TX any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Unit_Of_Measure_TX_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Unit_Of_Measure_TX_IsNotNull Clause for the Query 
    ''' Target SQL - Unit_Of_Measure_TX any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Unit_Of_Measure_TX_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Unit_Of_Measure_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Daily_NR_Equals Clause for the Query 
    ''' Target SQL - PK = Value of Daily_NR 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Daily_NR_Equals(ByVal value As String)
        ' Only non-blank, numeric, non-zero text adds a filter, so Daily_NR = 0 cannot be
        ' requested here. The short-circuit order keeps Nothing away from Trim and bad text
        ' away from CDbl.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec makes "2" and "2.0" equivalent.
            m_DataQuery.AddCriteria("Daily_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Daily_NR_GreaterThan Clause for the Query 
    ''' Target SQL - PK > Value of Daily_NR 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Daily_NR_GreaterThan(ByVal value As String)
        ' Zero is accepted, unlike in Equals. The string is stored as given.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Daily_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Daily_NR_IN_List for the Query 
    ''' Target SQL - PK IN List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Daily_NR_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. The entries are not
        ' validated as numbers.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Daily_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Daily_NR_IsNull for the Query 
    ''' Target SQL - Daily_NR any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Daily_NR_IsNull()
        ' Unconditional. String.Empty fills the value argument of a Decimal criterion, because
        ' the operator needs no value.
        m_DataQuery.AddCriteria("Daily_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Daily_NR_IsNotNull for the Query 
    ''' Target SQL - Daily_NR any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Daily_NR_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Daily_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Sort_Order_TX_Equals Clause for the Query 
    ''' Target SQL - PK = Value of Sort_Order_TX 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Sort_Order_TX_Equals(ByVal value As String)
        ' Sort_Order_TX is filtered as a Decimal, so only numeric, non-zero text adds a
        ' filter. A text value such as "A1" is silently ignored.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec turns "10" and "10.00" into the same criterion.
            m_DataQuery.AddCriteria("Sort_Order_TX", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Sort_Order_TX_GreaterThan Clause for the Query 
    ''' Target SQL - PK > Value of Sort_Order_TX 
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Sort_Order_TX_GreaterThan(ByVal value As String)
        ' Zero passes here, unlike in Equals. The string is stored as given, with "Decimal"
        ' naming the type.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sort_Order_TX", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Sort_Order_TX_IN_List for the Query 
    ''' Target SQL - PK IN List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Sort_Order_TX_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. The entries are not
        ' validated as numbers.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Sort_Order_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Sort_Order_TX_IsNull for the Query 
    ''' Target SQL - Sort_Order_TX any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Sort_Order_TX_IsNull()
        ' Unconditional. String.Empty fills the value argument of a Decimal criterion.
        m_DataQuery.AddCriteria("Sort_Order_TX", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for Sort_Order_TX_IsNotNull for the Query 
    ''' Target SQL - Sort_Order_TX any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Sort_Order_TX_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Sort_Order_TX", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_Activ_YN_Equals Clause for the Query 
    ''' Target SQL - Ref_Nutrition_Facts_Activ_YN = 'Value of Ref_Nutrition_Facts_Activ_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. Any non-blank text is accepted.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_Activ_YN_Contains Clause for the Query 
    ''' Target SQL - Ref_Nutrition_Facts_Activ_YN like '%Value of Ref_Nutrition_Facts_Activ_YN%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_Activ_YN_StartsWith Clause for the Query 
    ''' Target SQL - Ref_Nutrition_Facts_Activ_YN like 'Value of Ref_Nutrition_Facts_Activ_YN%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_Activ_YN_EndsWith Clause for the Query 
    ''' Target SQL - Ref_Nutrition_Facts_Activ_YN like '%Value of Ref_Nutrition_Facts_Activ_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_Activ_YN_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Ref_Nutrition_Facts_Activ_YN) = 'VALUE OF Ref_Nutrition_Facts_Activ_YN'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Ref_Nutrition_Facts_Activ_YN_Equals only by the trailing
        ' True argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Ref_Nutrition_Facts_Activ_YN
    ''' Target SQL e.g. Ref_Nutrition_Facts_Activ_YN 'Ref_Nutrition_Facts_Activ_YN*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Ref_Nutrition_Facts_Activ_YN </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_Activ_YN_IN_List Clause for the Query 
    ''' Target SQL - Ref_Nutrition_Facts_Activ_YN IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Ref_Nutrition_Facts_Activ_YN"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_Activ_YN_IsNull Clause for the Query 
    ''' Target SQL - Ref_Nutrition_Facts_Activ_YN any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Ref_Nutrition_Facts_Activ_YN_IsNotNull Clause for the Query 
    ''' Target SQL - Ref_Nutrition_Facts_Activ_YN any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Ref_Nutrition_Facts_Activ_YN_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Ref_Nutrition_Facts_Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Invatron_CD_Equals Clause for the Query 
    ''' Target SQL - Invatron_CD = 'Value of Invatron_CD'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Invatron_CD_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. The stored value is the untrimmed original.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Invatron_CD_Contains Clause for the Query 
    ''' Target SQL - Invatron_CD like '%Value of Invatron_CD%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Invatron_CD_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Invatron_CD_StartsWith Clause for the Query 
    ''' Target SQL - Invatron_CD like 'Value of Invatron_CD%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Invatron_CD_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Invatron_CD_EndsWith Clause for the Query 
    ''' Target SQL - Invatron_CD like '%Value of Invatron_CD'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Invatron_CD_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Invatron_CD_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Invatron_CD) = 'VALUE OF Invatron_CD'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Invatron_CD_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Invatron_CD_Equals only by the trailing True argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Invatron_CD
    ''' Target SQL e.g. Invatron_CD 'Invatron_CD*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Invatron_CD </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Invatron_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Invatron_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Invatron_CD_IN_List Clause for the Query 
    ''' Target SQL - Invatron_CD IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Invatron_CD_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Invatron_CD"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Invatron_CD_IsNull Clause for the Query 
    ''' Target SQL - Invatron_CD any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Invatron_CD_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Invatron_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Invatron_CD_IsNotNull Clause for the Query 
    ''' Target SQL - Invatron_CD any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Invatron_CD_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Invatron_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Sets the Where Eplum_CD_Equals Clause for the Query 
    ''' Target SQL - Eplum_CD = 'Value of Eplum_CD'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Eplum_CD_Equals(ByVal value As String)
        ' Whitespace-only input adds no filter. The stored value is the untrimmed original.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Eplum_CD_Contains Clause for the Query 
    ''' Target SQL - Eplum_CD like '%Value of Eplum_CD%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Eplum_CD_Contains(ByVal value As String)
        ' Same guard as Equals. The trailing True is the only extra argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Eplum_CD_StartsWith Clause for the Query 
    ''' Target SQL - Eplum_CD like 'Value of Eplum_CD%'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Eplum_CD_StartsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Eplum_CD_EndsWith Clause for the Query 
    ''' Target SQL - Eplum_CD like '%Value of Eplum_CD'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Eplum_CD_EndsWith(ByVal value As String)
        ' Blank input adds nothing, and the value is passed untrimmed.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub


    ''' <summary>
    ''' Sets the Where Eplum_CD_EqualsNoCase Clause for the Query 
    ''' Target SQL - Where UPPER(Eplum_CD) = 'VALUE OF Eplum_CD'
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Eplum_CD_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Eplum_CD_Equals only by the trailing True argument.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Clause for the Eplum_CD
    ''' Target SQL e.g. Eplum_CD 'Eplum_CD*' , some nth Operator to be passed by the parameter QueryOption
    ''' </summary>
    ''' <param name="value">Value for Eplum_CD </param>
    ''' <param name="QueryOption">E-> Equals Case Sensitive
    ''' SW->StartsWith Case InSensitive
    ''' EW->EndsWith Case InSensitive
    ''' C->Contains Case InSensitive
    ''' ENC->Equals Not Case Sensitive
    ''' </param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Eplum_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlisted option codes add nothing. A Nothing QueryOption equals String.Empty
            ' under VB string rules and takes the E branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The empty option is caught here first, so a blank QueryOption gives plain
                ' Equals.
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC", because the empty option has already matched the E
                ' branch above.
                m_DataQuery.AddCriteria("Eplum_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Eplum_CD_IN_List Clause for the Query 
    ''' Target SQL - Eplum_CD IN List List of values
    ''' </summary>
    ''' <param name="values">Search values List</param>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Eplum_CD_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing, and a Nothing list throws at Count. Entries are not
        ' trimmed or checked.
        If values.Count > 0 Then
            Dim dqc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            dqc.colname = "Eplum_CD"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Sets the Where Eplum_CD_IsNull Clause for the Query 
    ''' Target SQL - Eplum_CD any Value null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Eplum_CD_IsNull()
        ' Unconditional. String.Empty only fills the value argument.
        m_DataQuery.AddCriteria("Eplum_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Sets the Where Eplum_CD_IsNotNull Clause for the Query 
    ''' Target SQL - Eplum_CD any Value not null check
    ''' </summary>
    ''' <remarks>Conditional interface for query composition with the underlying Queryhelper data-object</remarks>
    Public Sub SetWhere_Eplum_CD_IsNotNull()
        ' Unconditional, and repeated calls add repeated criteria.
        m_DataQuery.AddCriteria("Eplum_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
