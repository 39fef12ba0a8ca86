' Builds the filter for a price-check query one criterion at a time. Each public SetWhere method
' checks its argument and, if it passes, adds a criterion to the inherited query object, so calls
' made on one instance add up. Text columns get equality, contains, starts-with, ends-with,
' no-case, option-code, IN-list and null tests. ID and code columns get nonzero equality,
' greater-than, IN-list and null tests. Null or blank strings, non-numeric IDs and zero IDs given
' to an Equals method are dropped without error. The UPC lookup builds an IN subquery with its own
' criteria, and the store method switches the select to v_item_store and adds a parenthesised
' group, so where that method falls in the call sequence decides where its group lands among the
' other criteria.
Imports GalriVik
Imports GalriVik.DataConContextEnum

Partial Public Class V_ItemPriceCheckQueryHelper
    Inherits BaseQueryHelper
#Region "Generated Query Helper Methods"
#Region "Query Helper Methods - SKUorUPC"

    ''' <summary>
    ''' Matches items by barcode text rather than by Item_ID. The criterion added here keeps rows
    ''' whose Item_ID is returned by the UPC subquery, and that subquery is narrowed by the two
    ''' criteria attached below it.
    ''' </summary>
    Public Sub SetWhere_SKUorUPC_Equals(ByVal value As String)

        ' Whitespace-only input is rejected, but a value that passes is used untrimmed below, so '
        ' 123 ' is compared with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            Dim subQCrit As DataQueryCriteria
            ' Created through NewQueryCriteria, so it belongs to the main query, and only its
            ' fields are filled in afterward.
            subQCrit = Me.DataQuery.NewQueryCriteria
            subQCrit.colname = "Item_ID"
            subQCrit.op = DataqueryOps.InQuery
            ' The InQuery operator together with NamedSubQuery tests Item_ID against the result of
            ' this select instead of against a literal value.
            subQCrit.NamedSubQuery = "Select Item_ID from UPC"

            ' Built with New rather than NewQueryCriteria, so this criterion lives only in the
            ' subquery's own list and filters UPC rows, not the outer view.
            Dim newDQC As New DataQueryCriteria

            newDQC.colname = "UPC_TX"
            newDQC.value = value
            newDQC.op = DataqueryOps._Equals

            subQCrit.NameSubQueryCriteria.Add(newDQC)

            Dim newDQCActivY As New DataQueryCriteria

            ' The second subquery filter lets only UPC rows with Activ_YN = 'Y' supply an Item_ID,
            ' so a barcode held only on inactive rows finds nothing.
            newDQCActivY.colname = "Activ_YN"
            newDQCActivY.value = "Y"
            newDQCActivY.op = DataqueryOps._Equals

            subQCrit.NameSubQueryCriteria.Add(newDQCActivY)

        End If
    End Sub
#End Region
    ''' <summary>
    ''' Restricts the price check to one store plus store 0, and to active rows. Unlike the other
    ''' setters it has no guard, so a null or blank value still adds all three criteria.
    ''' </summary>
    Public Sub SetWhere_PriceStoreIdEquals(ByVal value As String)

        Dim TempPriceCheckCriteria As DataQueryCriteria
        Dim TempPriceCheckCriteria2 As DataQueryCriteria
        Dim TempPriceCheckCriteria3 As DataQueryCriteria
        ' Overwrites the select target for the whole query, so every other criterion set on this
        ' helper, before or after this call, is applied against v_item_store.
        Me.DataQuery.SelectStr = "Select * from v_item_store"
        TempPriceCheckCriteria = Me.DataQuery.NewQueryCriteria
        TempPriceCheckCriteria.colname = "Store_ID"
        TempPriceCheckCriteria.op = DataqueryOps._Equals
        TempPriceCheckCriteria.value = value
        ' The parenthesis opened here is closed on the second criterion, so the two store criteria
        ' stay grouped as one unit. The three NewQueryCriteria calls must keep this order or the
        ' parentheses move.
        TempPriceCheckCriteria.StartParen = True
        ' Take each condition as the link to the criterion after it: Or here and And on the next
        ' give (Store_ID = value OR Store_ID = 0) AND Activ_YN = 'Y'. For value '12', an active
        ' row for store 12 or for store 0 passes.
        TempPriceCheckCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
        TempPriceCheckCriteria2 = Me.DataQuery.NewQueryCriteria
        TempPriceCheckCriteria2.colname = "Store_ID"
        TempPriceCheckCriteria2.op = DataqueryOps._Equals
        ' The integer 0 is stored here, while the first criterion holds the caller's string as
        ' given.
        TempPriceCheckCriteria2.value = 0
        TempPriceCheckCriteria2.EndParen = True
        TempPriceCheckCriteria2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

        ' Set last, with its default condition and no parenthesis, so it sits outside the store
        ' group and anything the query adds next follows it.
        TempPriceCheckCriteria3 = Me.DataQuery.NewQueryCriteria
        TempPriceCheckCriteria3.colname = "Activ_YN"
        TempPriceCheckCriteria3.op = DataqueryOps._Equals
        TempPriceCheckCriteria3.value = "Y"

    End Sub


    ''' <summary>
    ''' Decimal equality with three guards: not blank, numeric, and nonzero. For example, '42' adds
    ''' Item_ID = 42, while '0', '0.00' and 'abc' add nothing, so zero can never be selected through
    ''' this method.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)    ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The zero test parses the string as Double, while the stored value parses it as
            ' Decimal. Only a parsed value of exactly zero is skipped.
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, this passes the raw string labelled Decimal and has no zero test,
    ''' so '0' adds Item_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)    ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing, but a null list throws on values.Count. The entries go into
    ''' StaticInValues with no numeric check, even though the column is handled as Decimal
    ''' elsewhere.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))    ' Decimal
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Item_ID"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no value. String.Empty fills the value slot because a null test compares against no
    ''' value, and no guard can skip the call.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()    ' Decimal
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Item_ID_IsNotNull()    ' Decimal
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Plain equality on Name_TX, called without the trailing True that the EqualsNoCase variant
    ''' passes. That flag is the only difference between the two.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)    ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the last AddCriteria argument, as
    ''' EqualsNoCase does; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)    ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)    ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)    ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)   ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatches on a short option code: 'C' is contains, 'E' or empty is plain equals, 'SW' is
    ''' starts-with, 'EW' is ends-with, and 'ENC' is equals with the True flag. Any other code adds
    ''' nothing because every comparison is an exact match.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", CType(DataqueryOps.CONTAINS, DataqueryOps), True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", CType(DataqueryOps._Equals, DataqueryOps))
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", CType(DataqueryOps.Startswith, DataqueryOps), True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", CType(DataqueryOps.EndsWith, DataqueryOps), True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", CType(DataqueryOps._Equals, DataqueryOps), True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the same rules as the other IN-list setters: an empty list adds nothing and a null
    ''' list throws.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Name_TX"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Name_TX_IsNull() ' String
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()    ' String
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The Desc_TX setters mirror the Name_TX ones operator for operator, including which of them
    ''' pass the True flag.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)    ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)   ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)   ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. An empty or Nothing option gives plain
    ''' equality, and an unknown code adds no Desc_TX filter.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", CType(DataqueryOps.CONTAINS, DataqueryOps), True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", CType(DataqueryOps._Equals, DataqueryOps))
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", CType(DataqueryOps.Startswith, DataqueryOps), True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", CType(DataqueryOps.EndsWith, DataqueryOps), True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Desc_TX", value, "String", CType(DataqueryOps._Equals, DataqueryOps), True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Desc_TX"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Desc_TX_IsNull() ' String
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Desc_TX_IsNotNull() ' String
        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same nonzero rule as Item_ID: '7' adds Dept_ID = 7 and '0' is ignored, so an explicit 0 can
    ''' reach the filter only through the IN-list setter.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)   ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' There is no zero test here, so '0' gives Dept_ID &gt; 0, which keeps every row with a
    ''' department above zero.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String) ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))    ' Decimal
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Dept_ID"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The IsNull and IsNotNull setters for Dept_ID have no guard, so each call adds its criterion.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()  ' Decimal
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Dept_ID_IsNotNull() ' Decimal
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Category_ID follows the same Decimal pattern: blank, non-numeric and zero inputs to Equals
    ''' are ignored, while '3.0' parses to 3 and is kept.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)  ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Greater-than keeps the caller's string exactly as given, for example ' 5' with its leading
    ''' space, and labels it Decimal.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String) ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String)) ' Decimal
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Category_ID"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Category_ID_IsNull()  ' Decimal
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull() ' Decimal
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sub_Category_ID uses the same nonzero equality. A value such as '-2' passes IsNumeric and is
    ''' nonzero, so it is added as -2.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)  ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Sub_Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String) ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String)) ' Decimal
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Sub_Category_ID"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNull()  ' Decimal
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()  ' Decimal
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The value is checked only for blankness, so ' red ' is passed with its spaces and no length
    ''' limit is applied here.
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)   ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Style option codes follow SetWhere_Name_TX. For example, ('S12', 'SW') adds Style_TX
    ''' starts-with 'S12' with the True flag, and ('S12', 'X') adds nothing.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", CType(DataqueryOps.CONTAINS, DataqueryOps), True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", CType(DataqueryOps._Equals, DataqueryOps))
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", CType(DataqueryOps.Startswith, DataqueryOps), True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", CType(DataqueryOps.EndsWith, DataqueryOps), True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", CType(DataqueryOps._Equals, DataqueryOps), True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Style_TX"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Style_TX_IsNull() ' String
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Style_TX_IsNotNull() ' String
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String) ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String) ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Size option dispatch: a blank value is rejected before the option is read, so (' ', 'C')
    ''' adds nothing even though 'C' is a valid code.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", CType(DataqueryOps.CONTAINS, DataqueryOps), True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", CType(DataqueryOps._Equals, DataqueryOps))
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", CType(DataqueryOps.Startswith, DataqueryOps), True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", CType(DataqueryOps.EndsWith, DataqueryOps), True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", CType(DataqueryOps._Equals, DataqueryOps), True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Size_TX"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Size_TX_IsNull() ' String
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Size_TX_IsNotNull()  ' String
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Ref_Unit_CD is handled as a number like the IDs: '0' given to Equals adds nothing, while '0'
    ''' given to GreaterThan adds Ref_Unit_CD &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)   ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Ref_Unit_CD", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)   ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))  ' Decimal
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Ref_Unit_CD"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IsNull() ' Decimal
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull() ' Decimal
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Color_ID equality converts the string to Decimal before adding it, so '5' and '5.00' produce
    ''' equal criterion values.
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)  ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Color_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String) ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))  ' Decimal 
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Color_ID"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Color_ID_IsNull() ' Decimal
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Color_ID_IsNotNull()  ' Decimal
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Mfg_ID follows the nonzero Decimal rule, so passing '0' or a blank string leaves the query
    ''' without a manufacturer criterion.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)  ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            If CType(value, Double) <> 0 Then
                m_DataQuery.AddCriteria("Mfg_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String) ' Decimal
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String)) ' Decimal
        If values.Count > 0 Then
            Dim CheckCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            CheckCriteria.colname = "Mfg_ID"
            CheckCriteria.op = DataqueryOps.InQuery
            CheckCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNull()  ' Decimal
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNotNull() ' Decimal
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Vendor_Name_TX equality without the True flag, like the other plain Equals setters.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)  ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the Vendor_Name_TX Equals setter above only by the True flag passed last.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)    ' String
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
End Class
