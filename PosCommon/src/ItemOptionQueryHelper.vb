' Builds the filter conditions of a data query over item option rows, one condition per call, on
' top of BaseQueryHelper. A caller creates the helper and calls any number of SetWhere_ methods.
' Each call either passes a column name, value, type tag and operator to the inherited m_DataQuery
' through AddCriteria, or fills in a criterion object returned by NewQueryCriteria. Text columns
' offer equals, contains, starts-with, ends-with, a flagged equals, a code-driven dispatcher, list
' and null tests; numeric columns offer equals, greater-than, list and null tests; the two date
' columns add range and truncated-date tests. Blank, Nothing or non-convertible input makes most
' methods return without adding anything, so optional inputs can be passed straight in.
Imports GalriVik
''' <summary>
''' Holds no fields of its own: every condition goes into the query object reached through
''' m_DataQuery or DataQuery, and nothing in this class clears conditions already added, so further
''' calls on the same instance add to what is there.
''' </summary>
Public Class ItemOptionQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Takes no arguments and runs nothing beyond the implicit parameterless MyBase.New call, so
    ''' any preparation of m_DataQuery comes from BaseQueryHelper.
    ''' </summary>
    Public Sub New()

    End Sub
    ''' <summary>
    ''' Restricts Options_Value_ID to a named subquery over Invoice_Item_Tags with two nested
    ''' conditions, Invoice_Dtl_ID equal to the argument and Activ_YN equal to Y. For 42 the outer
    ''' criterion carries the subquery text plus the pairs Invoice_Dtl_ID = 42 and Activ_YN = Y.
    ''' </summary>
    Public Sub SetWhere_inInvoice_Dtl_ID(ByVal Invoice_Dtl_ID As Integer)
        ' Zero and negative ids build nothing, so the method only acts for a positive invoice line
        ' id.
        If Invoice_Dtl_ID > 0 Then
            ' The outer criterion comes from NewQueryCriteria and uses the InQuery operator with
            ' _And as its join. It has a subquery instead of StaticInValues.
            Dim sq As DataQueryCriteria = DataQuery.NewQueryCriteria
            sq.colname = "Options_Value_ID"
            sq.op = DataqueryOps.InQuery
            sq.NamedSubQuery = "Select Options_Value_ID from Invoice_Item_Tags"
            sq.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
            ' The nested criteria are created with New rather than NewQueryCriteria and are
            ' attached only through sq.NameSubQueryCriteria, which ties them to the subquery text
            ' set on sq.
            Dim sqc As New DataQueryCriteria
            sqc.colname = "Invoice_Dtl_ID"
            sqc.op = DataqueryOps._Equals
            ' The Integer argument is stored unchanged in value and compared with _Equals inside
            ' the subquery.
            sqc.value = Invoice_Dtl_ID
            sq.NameSubQueryCriteria.Add(sqc)

            ' The second nested condition admits only tag rows whose Activ_YN is Y, so inactive
            ' tags add no option values.
            Dim sqc2 As New DataQueryCriteria
            sqc2.colname = "Activ_YN"
            sqc2.op = DataqueryOps._Equals
            sqc2.value = "Y"
            sq.NameSubQueryCriteria.Add(sqc2)
        End If


    End Sub

    ''' <summary>
    ''' The itemids text is a comma-separated list of ids, each one an IN value for Item_ID. A
    ''' Nothing argument compares equal to String.Empty in Visual Basic, so Nothing adds no
    ''' condition just as an empty string does.
    ''' </summary>
    Public Sub SetWhere_inItem_IDs(ByVal itemids As String)
        ' Splitting happens only past this test. For example '12, 15 ,20' gives '12', '15' and
        ' '20'. Empty pieces survive: '12,,15' gives '12', '' and '15', and a trailing comma adds
        ' a final ''.
        If itemids <> String.Empty Then
            Dim sq As DataQueryCriteria = DataQuery.NewQueryCriteria
            sq.colname = "Item_ID"
            sq.op = DataqueryOps.InQuery
            ' Split returns an array, ConvertAll trims each piece into a new array, and the List
            ' constructor builds a fresh list from it for StaticInValues.
            sq.StaticInValues = New System.Collections.Generic.List(Of String)(Array.ConvertAll(itemids.Split(","c), Function(s As String) s.Trim()))
            ' The _And join matches the one used by SetWhere_Item_ID_IN below, so both ways of
            ' filtering Item_ID by a set of ids end up with the same operator and condition.
            sq.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And

        End If
    End Sub
    ''' <summary>
    ''' Does the same Item_ID IN filter as SetWhere_inItem_IDs, but from a ready list that is not
    ''' split or trimmed. An empty list adds nothing, and a Nothing list raises
    ''' NullReferenceException at the Count check.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN(ByVal itemids As System.Collections.Generic.List(Of String))
        If itemids.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Item_ID"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = itemids
            dataqueryCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If
    End Sub



#Region " CRITERIA for Item_Options_ID "

    ''' <summary>
    ''' Exact match on Item_Options_ID. The text must be non-blank, numeric and non-zero; '7'
    ''' becomes Decimal 7 through CDec, while '0', '00' and '0.0' all compare equal to zero and add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Options_ID_Equals(ByVal value As String)
        ' AndAlso stops at the first False, so Trim never runs on Nothing and the late-bound value
        ' <> 0 conversion only runs after IsNumeric has accepted the text; 'abc' would otherwise
        ' raise InvalidCastException there.
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_Options_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, zero is allowed: '0' gives Item_Options_ID &gt; 0. The original text, not a
    ''' CDec result, is passed along with the 'Decimal' type tag.
    ''' </summary>
    Public Sub SetWhere_Item_Options_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_Options_ID", value, "Decimal", DataqueryOps.Greaterthan)
        End If
    End Sub
    ''' <summary>
    ''' Fills in the criterion returned by DataQuery.NewQueryCriteria with the column, InQuery and
    ''' the caller's strings; no AddCriteria call is made and no join condition is set here. An
    ''' empty list is skipped, and Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Item_Options_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Item_Options_ID"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Needs no input: String.Empty fills the value parameter while the IsNull operator carries the
    ''' test. The 'Decimal' tag matches the other Item_Options_ID calls.
    ''' </summary>
    Public Sub SetWhere_Item_Options_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_Options_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have an Item_Options_ID.
    ''' </summary>
    Public Sub SetWhere_Item_Options_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_Options_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Options_Category_ID "

    ''' <summary>
    ''' Exact category id. '3' passes every test and reaches AddCriteria as Decimal 3, while '0' is
    ''' dropped by the zero test, so category zero cannot be selected this way.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Options_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on the category id, zero included, so '0' keeps every row with a
    ''' positive category id.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Options_Category_ID", value, "Decimal", DataqueryOps.Greaterthan)
        End If
    End Sub
    ''' <summary>
    ''' Category id list taken as strings with no numeric check, so an entry such as 'x' reaches the
    ''' criterion unchanged.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Options_Category_ID"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the category id, with String.Empty in the value slot and the 'Decimal' type
    ''' tag.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have a category id.
    ''' </summary>
    Public Sub SetWhere_Options_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Options_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Options_Category_Name_TX "

    ''' <summary>
    ''' Exact match on the category name with no trailing flag. The blank test trims, but the value
    ''' does not: '  Size ' is passed with its spaces.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the extra fifth argument, as StartsWith, EndsWith and EqualsNoCase do; only
    ''' the plain Equals call leaves it out.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on the category name, with the same True flag as Contains.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on the category name, flagged like Contains.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same _Equals operator as Equals, and the trailing True is the only difference in
    ''' the call, so any difference in matching comes from how AddCriteria handles that flag.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short code to one of the single-purpose calls: 'C' contains, 'E' or empty plain
    ''' equals, 'SW' starts-with, 'EW' ends-with, 'ENC' flagged equals. Any other code, such as 'X',
    ''' adds nothing. A Nothing code compares equal to String.Empty in Visual Basic, so it selects
    ''' plain equals.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Branches are tested top to bottom and the first match wins, so the empty code is
            ' handled by the 'E' branch.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on category names. The strings are used as given, so name lists that differ only
    ''' in letter case or spacing are not merged.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Options_Category_Name_TX"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the category name, with the 'String' type tag.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows whose category name is set.
    ''' </summary>
    Public Sub SetWhere_Options_Category_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Options_Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Item_ID "

    ''' <summary>
    ''' Exact Item_ID. '1005' reaches AddCriteria as Decimal 1005; zero and non-numeric text add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on Item_ID, passing the raw text with the 'Decimal' tag.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.Greaterthan)
        End If
    End Sub
    ''' <summary>
    ''' A third way to filter Item_ID by a set, next to SetWhere_inItem_IDs and SetWhere_Item_ID_IN;
    ''' unlike those two, it does not set DataQueryCriteriaCondition.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Item_ID"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have an Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Item_Name_TX "

    ''' <summary>
    ''' Exact item name, untrimmed and without the extra flag.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the item name, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on the item name, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on the item name, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equals operator plus the True flag, the pairing that separates it from
    ''' SetWhere_Item_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven item name filter. For example ('Latte', 'SW') adds a starts-with criterion,
    ''' ('Latte', '') a plain equals, and ('Latte', 'sw') only matches 'SW' if the project compares
    ''' strings without regard to case.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' Item name list with no blank filtering, so an empty string in the list stays in
    ''' StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Item_Name_TX"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the item name.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows whose item name is set.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Options_Value_ID "

    ''' <summary>
    ''' Exact Options_Value_ID, the same column that SetWhere_inInvoice_Dtl_ID filters through its
    ''' subquery; zero and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Options_Value_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Options_Value_ID. Unlike Equals it has no zero test, so '0' is accepted.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Options_Value_ID", value, "Decimal", DataqueryOps.Greaterthan)
        End If
    End Sub
    ''' <summary>
    ''' Static list for Options_Value_ID. Unlike the invoice subquery above, the ids here come from
    ''' the caller rather than from Invoice_Item_Tags.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Options_Value_ID"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Options_Value_ID.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have an Options_Value_ID.
    ''' </summary>
    Public Sub SetWhere_Options_Value_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Options_Value_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Options_Values_Name_TX "

    ''' <summary>
    ''' Exact match on Options_Values_Name_TX with no flag.
    ''' </summary>
    Public Sub SetWhere_Options_Values_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Options_Values_Name_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Options_Values_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Options_Values_Name_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Options_Values_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Options_Values_Name_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Options_Values_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Options_Values_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Options_Values_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Options_Values_Name_TX. A blank value wins over any code: ('  ', 'C')
    ''' adds nothing because the value test runs before the code is read.
    ''' </summary>
    Public Sub SetWhere_Options_Values_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Options_Values_Name_TX; an empty list is skipped and a Nothing list throws at
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Options_Values_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Options_Values_Name_TX"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Options_Values_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Options_Values_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Options_Values_Name_TX is set.
    ''' </summary>
    Public Sub SetWhere_Options_Values_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Options_Values_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Options_Value_TX "

    ''' <summary>
    ''' Exact match on Options_Value_TX. This is a separate column from Options_Values_Name_TX
    ''' above, with its own methods.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Options_Value_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Options_Value_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Options_Value_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Options_Value_TX.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Options_Value_TX. 'EW' with 'Large' adds an ends-with criterion; an
    ''' unknown code leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Options_Value_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Options_Value_TX, with the strings used as given.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Options_Value_TX"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Options_Value_TX.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Options_Value_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Options_Value_TX is set.
    ''' </summary>
    Public Sub SetWhere_Options_Value_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Options_Value_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Order_BY_NR "

    ''' <summary>
    ''' Exact Order_BY_NR. A sort position of zero cannot be selected here, because '0' is dropped
    ''' by the zero test; '4' becomes Decimal 4.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Order_BY_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Strict greater-than on Order_BY_NR: '0' keeps positions 1 and up and leaves out zero itself.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Order_BY_NR", value, "Decimal", DataqueryOps.Greaterthan)
        End If
    End Sub
    ''' <summary>
    ''' List of Order_BY_NR values, taken as strings without a numeric check.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Order_BY_NR"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Order_BY_NR.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Order_BY_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have an Order_BY_NR.
    ''' </summary>
    Public Sub SetWhere_Order_BY_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Order_BY_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Creat_DT "

    ''' <summary>
    ''' IsDate decides whether anything is added. CDate then parses the text using the current
    ''' culture, and no TruncDate is set, unlike SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form always asks for truncation by forwarding True as TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Picks one of two criteria. With both ends parseable it builds Between from start to end;
    ''' with only the start parseable it falls back to _Equals on the start. A blank, Nothing or
    ''' non-date start adds nothing even if the end is valid, and a Nothing or non-date end sends a
    ''' valid start to the single-date branch.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Start and end are not compared, so an end earlier than the start is passed to
            ' Between as is.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' This branch sets no DataType, while the single-date branch below sets
                ' 'DateTime'.
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If


        End If
    End Sub
    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced on. It builds the same criterion as a
    ''' two-argument Range call whose end is not a date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Creat_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing and no blank test; an unset Date (its
    ''' default value) is passed like any other.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.Greaterthan)
    End Sub
    ''' <summary>
    ''' Strict less-than on Creat_DT, built directly from the Date with no validation.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Creat_DT with the 'DateTime' type tag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have a Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " CRITERIA for Creat_BY "

    ''' <summary>
    ''' Exact match on Creat_BY, passed untrimmed and without the flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Creat_BY, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Creat_BY, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Creat_BY, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Creat_BY, using the same code table as the other text columns: C, E or
    ''' empty, SW, EW, ENC.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Creat_BY; an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Creat_BY"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Creat_BY is set.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Mod_DT "

    ''' <summary>
    ''' Exact Mod_DT, parsed with CDate only after IsDate accepts the text, with no TruncDate set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Forwards to the three-argument Range with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same two-way choice as the Creat_DT range: Between when both ends parse, start-only equality
    ''' when only the start does, and nothing when the start is blank or not a date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not (StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim())) Then
            ' Both IsDate checks must pass for the Between branch; a valid end alone is never
            ' used.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' TruncDate follows the caller's flag in this branch too, and DataType is left
                ' unset, as in the Creat_DT Between branch.
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If


        End If
    End Sub
    ''' <summary>
    ''' Truncated-date equality on Mod_DT, with TruncDate always True and DataType 'DateTime'.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Mod_DT, taken straight from a Date with no checks.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.Greaterthan)
    End Sub
    ''' <summary>
    ''' Less-than on Mod_DT. Pairing it with GreaterThan gives an open interval, while the Range
    ''' method's Between is used for the bounded form.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have a Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region " CRITERIA for Mod_BY "

    ''' <summary>
    ''' Exact match on Mod_BY, passed without the flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Mod_BY, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Mod_BY, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Mod_BY, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Mod_BY; a Nothing code acts as empty and selects plain equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Mod_BY; a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Mod_BY"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Mod_BY is set.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Activ_YN "

    ''' <summary>
    ''' Exact match on Activ_YN; 'Y' is the value the invoice subquery above also tests for.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Activ_YN, with the True flag, like the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Activ_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Activ_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Activ_YN. ('Y', 'E') and ('Y', '') both add plain equality on Y.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Activ_YN, so a list of Y and N passes both flag values in one criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Activ_YN"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Activ_YN is set.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Store_ID "

    ''' <summary>
    ''' Exact Store_ID. Store zero cannot be selected this way because the zero test drops it; '12'
    ''' becomes Decimal 12.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Store_ID with the raw text and the 'Decimal' tag.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.Greaterthan)
        End If
    End Sub
    ''' <summary>
    ''' Store_ID list taken as strings, with no join condition set.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Store_ID"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have a Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Default_YN "

    ''' <summary>
    ''' Exact match on Default_YN without the flag.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Default_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Default_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Default_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Default_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Default_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Default_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Default_YN.
    ''' </summary>
    Public Sub SetWhere_Default_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Default_YN, using the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Default_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Default_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Default_YN.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Default_YN"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Default_YN.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Default_YN is set.
    ''' </summary>
    Public Sub SetWhere_Default_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Default_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Required_YN "

    ''' <summary>
    ''' Exact match on Required_YN without the flag.
    ''' </summary>
    Public Sub SetWhere_Required_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Required_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Required_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Required_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Required_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Required_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Required_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Required_YN.
    ''' </summary>
    Public Sub SetWhere_Required_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Required_YN; an unrecognised code adds no condition, so it does not
    ''' narrow the result.
    ''' </summary>
    Public Sub SetWhere_Required_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Required_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Required_YN.
    ''' </summary>
    Public Sub SetWhere_Required_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Required_YN"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Required_YN.
    ''' </summary>
    Public Sub SetWhere_Required_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Required_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Required_YN is set.
    ''' </summary>
    Public Sub SetWhere_Required_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Required_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Multi_Select_YN "

    ''' <summary>
    ''' Exact match on Multi_Select_YN without the flag.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Multi_Select_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Multi_Select_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Multi_Select_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Multi_Select_YN.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Multi_Select_YN. ('N', 'ENC') adds equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Multi_Select_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Multi_Select_YN.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Multi_Select_YN"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Multi_Select_YN.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Multi_Select_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Multi_Select_YN is set.
    ''' </summary>
    Public Sub SetWhere_Multi_Select_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Multi_Select_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Default_Qty_NR "

    ''' <summary>
    ''' Exact Default_Qty_NR. '2.5' passes IsNumeric and becomes Decimal 2.5, while a quantity of
    ''' zero cannot be matched here.
    ''' </summary>
    Public Sub SetWhere_Default_Qty_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Default_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Default_Qty_NR. '0' keeps rows with a positive default quantity.
    ''' </summary>
    Public Sub SetWhere_Default_Qty_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Default_Qty_NR", value, "Decimal", DataqueryOps.Greaterthan)
        End If
    End Sub
    ''' <summary>
    ''' Default_Qty_NR list as strings, with no numeric check on the entries.
    ''' </summary>
    Public Sub SetWhere_Default_Qty_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Default_Qty_NR"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Default_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Default_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Default_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have a Default_Qty_NR.
    ''' </summary>
    Public Sub SetWhere_Default_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Default_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Adjust_Price_NR "

    ''' <summary>
    ''' Exact Adjust_Price_NR. Negative adjustments pass: '-1.25' is numeric and non-zero, so it
    ''' becomes Decimal -1.25. Only zero is dropped.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Adjust_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Adjust_Price_NR accepts negatives too: '-5' gives Adjust_Price_NR &gt; -5.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Adjust_Price_NR", value, "Decimal", DataqueryOps.Greaterthan)
        End If
    End Sub
    ''' <summary>
    ''' Adjust_Price_NR list taken as strings, so '1.50' and '1.5' stay distinct entries.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Adjust_Price_NR"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Adjust_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Adjust_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have an Adjust_Price_NR.
    ''' </summary>
    Public Sub SetWhere_Adjust_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Adjust_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Options_Item_ID "

    ''' <summary>
    ''' Exact Options_Item_ID. This column is separate from Item_ID and has its own methods; zero
    ''' and non-numeric text add nothing.
    ''' </summary>
    Public Sub SetWhere_Options_Item_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            Me.m_DataQuery.AddCriteria("Options_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Options_Item_ID, with zero allowed.
    ''' </summary>
    Public Sub SetWhere_Options_Item_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Options_Item_ID", value, "Decimal", DataqueryOps.Greaterthan)
        End If
    End Sub
    ''' <summary>
    ''' Options_Item_ID list taken as strings.
    ''' </summary>
    Public Sub SetWhere_Options_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Options_Item_ID"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Options_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Options_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Options_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows that have an Options_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Options_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Options_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Option_Item_Name_TX "

    ''' <summary>
    ''' Exact match on Option_Item_Name_TX without the flag.
    ''' </summary>
    Public Sub SetWhere_Option_Item_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Option_Item_Name_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Option_Item_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Option_Item_Name_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Option_Item_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Option_Item_Name_TX, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Option_Item_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Option_Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Option_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Option_Item_Name_TX, using the same code table as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Option_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Option_Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Option_Item_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Option_Item_Name_TX"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Option_Item_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Option_Item_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Option_Item_Name_TX is set.
    ''' </summary>
    Public Sub SetWhere_Option_Item_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Option_Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Option_Item_UPC_TX "

    ''' <summary>
    ''' The UPC is handled as text with no numeric conversion, so leading zeros in '0012' are kept.
    ''' </summary>
    Public Sub SetWhere_Option_Item_UPC_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on the UPC, with the True flag, so a partial code can be matched.
    ''' </summary>
    Public Sub SetWhere_Option_Item_UPC_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on the UPC, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Option_Item_UPC_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on the UPC, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Option_Item_UPC_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on the UPC.
    ''' </summary>
    Public Sub SetWhere_Option_Item_UPC_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on the UPC; ('0012', 'SW') adds a starts-with criterion with the text
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Option_Item_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on UPC strings, with each entry's leading zeros kept.
    ''' </summary>
    Public Sub SetWhere_Option_Item_UPC_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Option_Item_UPC_TX"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Option_Item_UPC_TX.
    ''' </summary>
    Public Sub SetWhere_Option_Item_UPC_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Option_Item_UPC_TX is set.
    ''' </summary>
    Public Sub SetWhere_Option_Item_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Option_Item_UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " CRITERIA for Show_On_POS_YN "

    ''' <summary>
    ''' Exact match on Show_On_POS_YN without the flag.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Show_On_POS_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Show_On_POS_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Show_On_POS_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Flagged equals on Show_On_POS_YN.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Code-driven filter on Show_On_POS_YN. As with every dispatcher here, a blank value adds
    ''' nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Show_On_POS_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If
    End Sub
    ''' <summary>
    ''' List match on Show_On_POS_YN.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim dataqueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            dataqueryCriteria.colname = "Show_On_POS_YN"
            dataqueryCriteria.op = DataqueryOps.InQuery
            dataqueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Show_On_POS_YN.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Show_On_POS_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The opposite test, for rows where Show_On_POS_YN is set.
    ''' </summary>
    Public Sub SetWhere_Show_On_POS_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Show_On_POS_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
