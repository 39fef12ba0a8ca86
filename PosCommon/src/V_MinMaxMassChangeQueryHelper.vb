''' <summary>
''' Adds WHERE criteria to the inherited query, with one SetWhere_ method per column and operator.
''' Blank or unparseable text is skipped without error. The exceptions are the Decimal conversions,
''' SetWhere_Item_ID_IN_Item_IDs, and Nothing lists, which throw.
''' </summary>
Public Class V_MinMaxMassChangeQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Builds an IN filter on Item_ID from text IDs. Each ID is turned into an invariant-culture
    ''' decimal before the IDs are joined. An empty list does not leave Item_ID unfiltered; it adds
    ''' Item_ID = 0 instead. A Nothing list throws NullReferenceException at Count.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_Item_IDs(ByVal Items_IDs As List(Of String))
        ' The Count test chooses between two different criteria. A non-empty list becomes one IN
        ' criterion on Item_ID, and an empty list becomes an equality on Item_ID. For example,
        ' {"4", "9"} takes the first branch and ends as the text "4, 9", while a list with no
        ' entries takes the second branch.
        If Items_IDs.Count > 0 Then
            ' The criterion comes from the inherited DataQuery property through NewQueryCriteria
            ' and is then filled in field by field. This method never calls AddCriteria. The
            ' single-value methods further down do call it, on the inherited m_DataQuery field.
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Item_ID"
            ' InQuery is the same operator the IN_List methods use. The difference is in where the
            ' values go: here they arrive as one prepared string, not as a list.
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The accumulator starting empty also marks the first item. It stays empty only until
            ' the first parsed value is appended, because a Decimal written out as text is never
            ' empty.
            Dim concatString As String = String.Empty
            ' Entries are visited in list order, so the joined text keeps the caller's order.
            ' Parsing happens inside the loop. If a later entry throws, the criterion has already
            ' been created with colname and op set, but NamedSubQuery has not yet been assigned.
            For Each item As String In Items_IDs
                ' Any entry that is not a plain number throws, and the loop stops part way.
                ' NumberStyles.Integer allows surrounding whitespace and a leading sign, and
                ' AllowDecimalPoint adds '.'. Thousands separators and exponents are refused, so
                ' "1,000" and "1E3" throw FormatException. Too many digits throws
                ' OverflowException, and a Nothing entry throws at Trim. Invariant culture keeps
                ' '.' as the decimal point whatever the thread culture is.
                Dim itemId As Decimal = Decimal.Parse(item.Trim(), System.Globalization.NumberStyles.Integer Or System.Globalization.NumberStyles.AllowDecimalPoint, System.Globalization.CultureInfo.InvariantCulture)
                ' The separator goes in front of every value except the first, so the joined text
                ' never starts or ends with ", ".
                If concatString <> String.Empty Then
                    ' Example: for {"3", "8", "15"} the text grows from "3" to "3, 8" to "3, 8,
                    ' 15". The comma and space are added before the second and third values only.
                    concatString &= ", "
                End If
                ' Writing the value back out drops padding and leading zeros but keeps the scale
                ' the text gave. For example, {" 007", "12.50"} becomes "7, 12.50". Duplicate IDs
                ' are kept.
                concatString &= itemId.ToString(System.Globalization.CultureInfo.InvariantCulture)
            Next
            ' The joined numbers go into NamedSubQuery, not StaticInValues as in the IN_List
            ' methods, so only this method sends text parsed and rebuilt here.
            qc.NamedSubQuery = concatString
            ' The And condition is set explicitly in both branches of this method. The IN_List
            ' methods do not assign DataQueryCriteriaCondition, so they keep whatever
            ' NewQueryCriteria gives them.
            qc.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        Else
            ' An empty selection becomes Item_ID = 0 instead of being skipped. The IN_List methods
            ' skip an empty list.
            Dim qc1 As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            ' The fallback criterion is also built by hand from a fresh NewQueryCriteria object,
            ' in the same way as the IN criterion, rather than through AddCriteria.
            qc1.colname = "Item_ID"
            ' Plain equality is used, so this filter matches only rows whose Item_ID is exactly
            ' zero.
            qc1.op = GalriVik.DataqueryOps._Equals
            ' The value is the Integer literal 0, not a Decimal as in SetWhere_Item_ID_Equals.
            qc1.value = 0
            qc1.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        End If
    End Sub

    ''' <summary>
    ''' The checks run left to right under AndAlso. Nothing stops before Trim is called, blank text
    ''' stops before IsNumeric, and non-numeric text stops before either conversion. Trace: " 12 "
    ''' passes the blank check, IsNumeric accepts the surrounding spaces, 12 as Double is not zero,
    ''' and 12 as Decimal is added. "abc" stops at IsNumeric and adds nothing. The value is
    ''' converted twice: once to Double for the zero test, then to Decimal for the criterion.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_Equals(ByVal value As String)
        ' Equals needs text that IsNumeric accepts and that is not zero. "0", "0.00" and blank
        ' text add nothing, so a zero value cannot be requested here. IsNumeric and CType follow
        ' the current culture. IsNumeric accepts exponent forms such as "1E30" that are beyond the
        ' Decimal range, and for those CType(value, Decimal) throws OverflowException.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso Not CType(value, Double) = 0 Then
            ' Equals converts the value to Decimal before passing it. GreaterThan passes the
            ' original text.
            m_DataQuery.AddCriteria("Min_Max_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan has no zero check, so "0" and negative numbers are accepted. The text goes to
    ''' AddCriteria as given, without trimming.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_GreaterThan(ByVal value As String)
        ' Trace: "0" passes because there is no zero test, and it is added as Min_Max_ID greater
        ' than "0". "12abc" fails IsNumeric and adds nothing. " 5 " passes and reaches AddCriteria
        ' with its spaces, together with the type name "Decimal".
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Min_Max_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Values are passed as strings, without parsing or trimming, unlike
    ''' SetWhere_Item_ID_IN_Item_IDs. An empty list adds nothing, and a Nothing list throws
    ''' NullReferenceException at Count.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_IN_List(ByVal values As List(Of String))
        ' Only Count is read here. The entries are never inspected, so blanks, duplicates, Nothing
        ' entries and their order all reach StaticInValues exactly as the caller built the list.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Min_Max_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            ' The list goes into StaticInValues. This is the field the other IN_List methods use,
            ' not the NamedSubQuery string that SetWhere_Item_ID_IN_Item_IDs fills.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull and IsNotNull take no input and always add a criterion. String.Empty only fills the
    ''' value argument. Calling both on one column adds both.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_IsNull()
        m_DataQuery.AddCriteria("Min_Max_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsNotNull differs from IsNull only in the operator. It keeps the type name "Decimal" that
    ''' the other Min_Max_ID filters pass.
    ''' </summary>
    Public Sub SetWhere_Min_Max_ID_IsNotNull()
        m_DataQuery.AddCriteria("Min_Max_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Warehouse_ID follows the same numeric rules as Min_Max_ID: Equals skips zero and converts to
    ''' Decimal, and GreaterThan passes the text.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' Trace: "-3" is not Nothing, not blank, is numeric, and -3 as Double is not 0, so
        ' Warehouse_ID = -3 is added as a Decimal. "0.0" stops at the zero test and adds nothing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso Not CType(value, Double) = 0 Then
            m_DataQuery.AddCriteria("Warehouse_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this method adds a criterion for "0", because the only checks are Nothing,
    ''' blank text and IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Same as the other IN_List methods. An empty list adds nothing, and a non-empty list is
    ''' passed through without any check on its entries.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Warehouse_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull and IsNotNull for Warehouse_ID take no input, so every call adds a criterion. Calling
    ''' one twice adds it twice, because nothing here looks for an existing criterion on the column.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The trim is only used for the blank check. " North " is searched with its spaces, and a
    ''' whitespace-only value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        ' Plain Equals passes four arguments and leaves out the True flag that the other text
        ' operators add. Of the text methods, only this one and the "E" branch of the dispatcher
        ' add a criterion without the flag.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' As with the other flagged variants, Contains gets the text untrimmed. A search for " N"
    ''' keeps its leading space in the pattern handed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase pass True as the fifth argument, and
            ' plain Equals leaves it out. That argument is the only difference between Equals and
            ' EqualsNoCase.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith differs from Contains only in the operator. The flag and the check on the value
    ''' are identical.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith adds the same kind of criterion as the "EW" branch of SetWhere_Warehouse_Name_TX,
    ''' so the two entry points give identical criteria for the same text.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EqualsNoCase is plain _Equals with the fifth argument added. It is the same call as the
    ''' "ENC" branch of the dispatcher.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from QueryOption: "C" is Contains, "E" is Equals, "SW" is StartsWith,
    ''' "EW" is EndsWith, and "ENC" is Equals with the True flag. Any other code adds nothing, and
    ''' the check on the value runs first.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' The codes are compared with VB's = operator on strings, so whether "c" matches "C"
            ' depends on the file's Option Compare setting. A code such as "Contains" or "C "
            ' matches no branch, and nothing is added.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Name values are not trimmed here either. " North" and "North" are different list entries,
    ''' and both stay in the list.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Warehouse_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The type name passed is "String", matching the other Warehouse_Name_TX filters. The value
    ''' argument is only a filler for IsNull.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Item_ID follows the same numeric rules as Min_Max_ID. Zero is skipped in Equals, so only the
    ''' empty-list case of SetWhere_Item_ID_IN_Item_IDs puts Item_ID = 0 in the query.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Trace: "007" passes IsNumeric, is 7 as Double, and is added as Item_ID = 7 as a Decimal.
        ' "0" adds nothing here, unlike the empty-list branch of SetWhere_Item_ID_IN_Item_IDs.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso Not CType(value, Double) = 0 Then
            m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Item_ID GreaterThan passes the raw text. A caller who needs the leading zeros and padding
    ''' removed has to do that before the call.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' This path passes the values as given. SetWhere_Item_ID_IN_Item_IDs checks and rebuilds each
    ''' value instead.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' This IN criterion has no And condition set, while SetWhere_Item_ID_IN_Item_IDs sets one.
        ' An empty list adds nothing here instead of adding Item_ID = 0.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Item_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Item_ID IsNull and IsNotNull take no input and add a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Item_Name_TX follows the same text rules as Warehouse_Name_TX. Nothing or whitespace-only
    ''' text adds nothing, and any other text goes through untrimmed.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains for item names passes the True flag, like every flagged text variant in this class.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith for item names matches the "SW" branch of SetWhere_Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith for item names matches the "EW" branch of SetWhere_Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' EqualsNoCase for item names matches the "ENC" branch of SetWhere_Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same QueryOption codes and branch order as SetWhere_Warehouse_Name_TX, so Nothing
    ''' and "" both give plain Equals.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            ' Codes must match exactly. "C" gives Contains, while "c " or "CONTAINS" match no
            ' branch, and nothing is added even though the value passed its blank check.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Item names in the list go to StaticInValues as given. An empty list adds nothing, and a
    ''' Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Item_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull and IsNotNull for Item_Name_TX pass the type name "String" and add a criterion on
    ''' every call.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Category_ID follows the same numeric rules as Min_Max_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' Trace: "2.5" passes and is added as Category_ID = 2.5 as a Decimal. Nothing here
        ' requires a whole number. "0" and blank text add nothing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso Not CType(value, Double) = 0 Then
            m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A value of "0" is accepted here and gives Category_ID greater than "0".
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The Category_ID list is passed without a check on its entries, so non-numeric text reaches
    ''' StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Category_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Category_ID IsNull and IsNotNull pass the type name "Decimal" and take no input.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Category_Name_TX Equals is plain equality with no flag. The value must hold at least one
    ''' character that is not whitespace.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase for Category_Name_TX follow the same
    ''' pattern: the same check on the value, then one AddCriteria call with the True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same QueryOption dispatch as SetWhere_Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The QueryOption codes are checked only after the value passes its blank check, so a
        ' valid code with blank text adds nothing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The category-name list is handed over unchanged. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Category_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Dept_ID follows the same numeric rules as Min_Max_ID.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' Trace: "10" adds Dept_ID = 10 as a Decimal, "-1" adds Dept_ID = -1, and "0" or "abc" add
        ' nothing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso Not CType(value, Double) = 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Dept_ID GreaterThan has no zero check, so "0" and negative numbers are accepted and passed
    ''' as text.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The Dept_ID list is handed to StaticInValues without a check on its entries.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Dept_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Dept_ID IsNull and IsNotNull take no input and add a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Dept_Name_TX Equals passes the text untrimmed and without the flag.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Dept_Name_TX Contains adds the True flag, like the other flagged text variants.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same QueryOption dispatch as SetWhere_Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' With "ENC" this gives _Equals with True, and with "E" it gives _Equals without the flag.
        ' Those two branches differ only in that argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The department-name list is handed over unchanged. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Dept_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate and CDate parse with the current culture, so the same text can give different dates
    ''' on differently configured machines. A date-only string becomes midnight of that day.
    ''' TruncDate is not set here; SetWhere_Start_DT_DateTrunc is the form that sets it.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Equals(ByVal value As String)
        ' The value reaches AddCriteria as a DateTime, not as text. Text that includes a time of
        ' day keeps that time, so an equality match needs the stored value to carry the same time.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Start_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Uses TruncDateField = True by default.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload forwards with TruncDateField = True, so callers that leave out
        ' the flag always get truncation.
        SetWhere_Start_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A blank or Nothing StartValue adds nothing, even when EndValue is a valid date. Between is
    ''' used only when both values parse. An EndValue of Nothing or unparseable text falls back to
    ''' Equals on StartValue alone, because IsDate(Nothing) is False. The bounds are used in the
    ''' order given and are not swapped when StartValue is later. If StartValue does not parse,
    ''' nothing is added.
    ''' </summary>
    Public Sub SetWhere_Start_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for Nothing and blank here. EndValue is left to IsDate, which
        ' returns False for Nothing, blank text or text that is not a date.
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Both strings must pass IsDate for Between to be used. Trace: a valid start with an
            ' empty end fails this test and falls to the ElseIf below, which adds Equals on the
            ' start alone.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Start_DT"
                ' CDate parses the text again after IsDate has accepted it. Both calls use the
                ' current culture, so they agree about the same string.
                qc.value = CDate(StartValue)
                ' The end bound is parsed independently and kept as given. An end earlier than the
                ' start is not corrected here.
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                ' The caller's flag is copied as given. With False, Between compares the full
                ' DateTime values, including the time of day.
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Start_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                ' This fallback branch sets DataType to "DateTime", as the DateTrunc methods do.
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always sets TruncDate to True, whatever the Range overloads would be given. Text that is
    ''' blank or not a date adds nothing.
    ''' </summary>
    Public Sub SetWhere_Start_DT_DateTrunc(ByVal value As String)
        ' The check on the value matches Equals, but the criterion is built by hand so that
        ' TruncDate can be set. AddCriteria, as called in this class, has no argument for it.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Start_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            ' TruncDate is fixed at True, so only the date part of the parsed value is meant to
            ' take part in the comparison.
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' There is no check here. A DateTime passed as Nothing arrives as DateTime.MinValue and is
    ''' still added.
    ''' </summary>
    Public Sub SetWhere_Start_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime arrives already typed, so neither culture nor parsing applies here. Unlike
        ' the string-based methods, this one has no check on the value.
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Start_DT_LessThan(ByVal value As DateTime)
        ' LessThan likewise adds the DateTime as given, with no check for a default value.
        m_DataQuery.AddCriteria("Start_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Start_DT_IsNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Start_DT_IsNotNull()
        m_DataQuery.AddCriteria("Start_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' End_DT Equals parses like Start_DT Equals: with the current culture, with no truncation, and
    ''' with a date-only string becoming midnight.
    ''' </summary>
    Public Sub SetWhere_End_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("End_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload forwards TruncDateField = True, as the Start_DT version does.
        SetWhere_End_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the Start_DT range: StartValue is required, Between applies only when both
    ''' values parse, and otherwise the filter is Equals on StartValue.
    ''' </summary>
    Public Sub SetWhere_End_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Trace: start "valid" and end "abc" fails this test, because IsDate("abc") is False,
            ' and the start is used alone in the ElseIf branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "End_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "End_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                ' The fallback Equals keeps the caller's TruncDateField. It is not fixed at True
                ' as it is in SetWhere_End_DT_DateTrunc.
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always sets TruncDate, as in SetWhere_Start_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_End_DT_DateTrunc(ByVal value As String)
        ' This method is built by hand in the same way as SetWhere_Start_DT_DateTrunc, with only
        ' colname changed.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "End_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' A default DateTime is still added, as with Start_DT.
    ''' </summary>
    Public Sub SetWhere_End_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_End_DT_LessThan(ByVal value As DateTime)
        ' End_DT LessThan adds the typed DateTime as given, including DateTime.MinValue.
        m_DataQuery.AddCriteria("End_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The End_DT null checks take no input and always add a criterion with the type name
    ''' "DateTime".
    ''' </summary>
    Public Sub SetWhere_End_DT_IsNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_End_DT_IsNotNull()
        m_DataQuery.AddCriteria("End_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is skipped in Equals, so a minimum quantity of 0 cannot be requested through this
    ''' method. Negative values are accepted.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_Equals(ByVal value As String)
        ' Trace: "-5" passes every check, because only zero is excluded, and adds Min_Qty_NR = -5
        ' as a Decimal. "0.000" stops at the zero test.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso Not CType(value, Double) = 0 Then
            m_DataQuery.AddCriteria("Min_Qty_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts 0 and negative values and passes the text unconverted.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Min_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The Min_Qty_NR list is not converted, so its entries reach StaticInValues as text.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Min_Qty_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Min_Qty_NR IsNull and IsNotNull take no input and add a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Min_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Min_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Min_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is skipped in Equals, so a maximum quantity of 0 cannot be requested here.
    ''' </summary>
    Public Sub SetWhere_Max_Qty_NR_Equals(ByVal value As String)
        ' The Max_Qty_NR checks match Min_Qty_NR: not Nothing, not blank, numeric, and not zero as
        ' a Double, then conversion to Decimal.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso Not CType(value, Double) = 0 Then
            m_DataQuery.AddCriteria("Max_Qty_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts 0 and negative values and passes the text unconverted, like the Min_Qty_NR version.
    ''' </summary>
    Public Sub SetWhere_Max_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Max_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The Max_Qty_NR list is handed over without a check on its entries. An empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Max_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Max_Qty_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Max_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Max_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Max_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Max_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is skipped in Equals, so a minimum order quantity of 0 cannot be requested here.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_NR_Equals(ByVal value As String)
        ' The Min_Order_Qty_NR value is converted twice, once to Double for the zero test and once
        ' to Decimal for the criterion. Text beyond the Decimal range throws at the second
        ' conversion.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso Not CType(value, Double) = 0 Then
            m_DataQuery.AddCriteria("Min_Order_Qty_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Min_Order_Qty_NR GreaterThan accepts "0" and passes the text as given.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Min_Order_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The Min_Order_Qty_NR list is handed to StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Min_Order_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Min_Order_Qty_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Min_Order_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Min_Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Min_Order_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Min_Order_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is skipped in Equals, so an Order_Multiplier_NR of 0 cannot be requested here.
    ''' </summary>
    Public Sub SetWhere_Order_Multiplier_NR_Equals(ByVal value As String)
        ' Trace: "2" adds Order_Multiplier_NR = 2 as a Decimal, and "0" adds nothing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso Not CType(value, Double) = 0 Then
            m_DataQuery.AddCriteria("Order_Multiplier_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Order_Multiplier_NR GreaterThan has no zero check and passes the text as given.
    ''' </summary>
    Public Sub SetWhere_Order_Multiplier_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_Multiplier_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The Order_Multiplier_NR list is handed over without a check on its entries.
    ''' </summary>
    Public Sub SetWhere_Order_Multiplier_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Order_Multiplier_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Order_Multiplier_NR IsNull and IsNotNull take no input and always add a criterion.
    ''' </summary>
    Public Sub SetWhere_Order_Multiplier_NR_IsNull()
        m_DataQuery.AddCriteria("Order_Multiplier_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Order_Multiplier_NR_IsNotNull()
        m_DataQuery.AddCriteria("Order_Multiplier_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is filtered as free text. Nothing here limits the value to particular letters, and
    ''' it is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A Contains search on Activ_YN matches any value that holds the given text, and the value is
    ''' not limited to one character here.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same QueryOption dispatch as SetWhere_Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' Activ_YN uses the same code table as the other dispatchers. An unknown code adds
        ' nothing, and a missing code gives plain Equals.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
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
    ''' The Activ_YN list is handed over unchanged, so "Y" and "y" stay separate entries.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Activ_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Activ_YN IsNull and IsNotNull pass the type name "String" and take no input.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Creat_BY Equals is plain equality on the untrimmed text, without the flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The Creat_BY text variants differ only in operator. Each one passes the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same QueryOption dispatch as SetWhere_Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' Creat_BY dispatches on QueryOption in the same order as the other text columns: C, then
        ' E or empty, then SW, EW and ENC.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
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
    ''' The Creat_BY list goes to StaticInValues without trimming or a check on its entries.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Creat_BY IsNull and IsNotNull take no input and add a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Creat_DT uses the same date parsing as Start_DT, so culture applies and date-only text
    ''' becomes midnight without truncation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload passes TruncDateField = True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the Start_DT range.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Between is used only when both texts parse as dates. Otherwise the ElseIf below
            ' falls back to Equals on the start date.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                ' The fallback keeps the caller's TruncDateField and sets DataType to "DateTime".
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Creat_DT criterion is built by hand with TruncDate fixed at True, as in the other
    ''' DateTrunc methods.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' A default DateTime is still added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' Creat_DT LessThan has no check on the value and adds any DateTime it is given.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The Creat_DT null checks take no input and always add a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_BY Equals is plain equality on the untrimmed text, without the flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The Mod_BY text variants each pass the True flag and differ only in operator.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same QueryOption dispatch as SetWhere_Warehouse_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Mod_BY dispatches on the same QueryOption codes as the other text columns. Any code
        ' outside that set adds nothing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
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
    ''' The Mod_BY list is handed over unchanged. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_DT uses the same date parsing as Start_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload passes TruncDateField = True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same rules as the Start_DT range.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Between applies only when both the start and the end parse. A start that parses with
            ' an end that does not gives Equals on the start.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                ' The fallback Equals keeps the caller's flag, so with False it compares the full
                ' DateTime of the start.
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' The Mod_DT criterion is built by hand with TruncDate fixed at True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' A default DateTime is still added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' Mod_DT LessThan adds the typed DateTime as given, with no check on the value.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        ' The Mod_DT null checks take no input and add a criterion with the type name "DateTime"
        ' on every call.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
