Imports GalriVik

''' <summary>
''' Each SetWhere helper hands at most one criterion to the query held in m_DataQuery, which is
''' inherited from BaseQueryHelper. Helpers that take text skip Nothing and blank input instead of
''' adding an empty filter. Only the IsNull, IsNotNull and DateTime helpers always add a criterion.
''' </summary>
Public Class ImportQueryHelper
    Inherits BaseQueryHelper
    '
    'Import_ID
    '
    Public Sub SetWhere_Import_ID_Equals(ByVal value As String)
        ' Only a numeric, nonzero id becomes a filter. Nothing, blank, whitespace-only,
        ' non-numeric text and "0" add no criterion, so id zero can never be searched for through
        ' this helper. The IsNot Nothing test must stay first because AndAlso stops there;
        ' otherwise value.Trim would throw on Nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The id is converted with CDec before it is handed over, so the criterion carries a
            ' Decimal value rather than the caller's text.
            m_DataQuery.AddCriteria("Import_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Equals converts with CDbl and then CDec. Numeric text beyond the Decimal range, such as a 1
    ''' followed by 30 zeros, passes IsNumeric and CDbl but makes CDec throw OverflowException.
    ''' GreaterThan converts nothing, so the same text reaches AddCriteria unchanged.
    ''' </summary>
    Public Sub SetWhere_Import_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, zero is accepted here, so "0" still adds a criterion. The raw string is
        ' passed with the "Decimal" type name instead of a converted number.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Spaces are kept. " 7" passes IsNumeric and is handed over as " 7", where Equals
            ' would hand over the Decimal 7.
            m_DataQuery.AddCriteria("Import_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The list is read only for its Count. Its items are not trimmed, parsed or checked, so "1",
    ''' "" and "abc" all go into StaticInValues together, even though the other Import_ID helpers
    ''' accept only numeric text.
    ''' </summary>
    Public Sub SetWhere_Import_ID_IN_List(ByVal values As Generic.List(Of String))
        ' There is no null check before Count, so a Nothing list throws a NullReferenceException.
        ' An empty list adds nothing.
        If values.Count > 0 Then
            ' The criterion object comes from NewQueryCriteria, reached through the name
            ' DataQuery. The date range helpers further down call it through the m_DataQuery field
            ' instead.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            ' The column is named with the same text the AddCriteria helpers pass, so every
            ' Import_ID criterion uses one spelling of the column.
            cr.colname = "Import_ID"
            ' No type name is set on this criterion, unlike the "Decimal" the other Import_ID
            ' helpers pass, and no single value is set either.
            cr.op = DataqueryOps.InQuery
            ' The whole list is assigned in one step. cr is a local variable, so the method keeps
            ' no reference to it after it returns.
            cr.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Import_ID_IsNull()
        ' IsNull and IsNotNull take no input and always add a criterion. String.Empty only fills
        ' the value slot. The type name matches the one the other Import_ID helpers pass.
        m_DataQuery.AddCriteria("Import_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Each call adds a new criterion. Nothing checks whether the query already holds an IsNull or
    ''' IsNotNull test on Import_ID, so calling both adds both.
    ''' </summary>
    Public Sub SetWhere_Import_ID_IsNotNull()
        m_DataQuery.AddCriteria("Import_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    '
    'Ref_Import_Type_CD
    '
    Public Sub SetWhere_Ref_Import_Type_CD_Equals(ByVal value As String)
        ' Whitespace-only input counts as blank and adds nothing. Non-blank input is passed
        ' untrimmed, so "  A" is handed over with its leading spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Compared with EqualsNoCase below, this call lacks only the fifth argument True. The
            ' column, value, type name and operator are the same.
            m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The trim only decides whether a criterion is added. For example, "  A " passes the test, and
    ''' the full "  A ", spaces included, is what Contains receives.
    ''' </summary>
    Public Sub SetWhere_Ref_Import_Type_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Every partial-match helper and EqualsNoCase pass a trailing True, as do the matching
            ' branches of SetWhere_Ref_Import_Type_CD. Plain Equals is the only one that omits it.
            m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Startswith here and StartsWith in the option overload name the same DataqueryOps member,
    ''' because VB identifiers are not case-sensitive.
    ''' </summary>
    Public Sub SetWhere_Ref_Import_Type_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith has the same guard and trailing True as Contains and StartsWith. Only the operator
    ''' changes.
    ''' </summary>
    Public Sub SetWhere_Ref_Import_Type_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This gives callers the _Equals operator together with the True flag. The option overload
    ''' makes the same call when given "ENC".
    ''' </summary>
    Public Sub SetWhere_Ref_Import_Type_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This passes the numeric code 0 with True. The "ENC" branch of the option-driven
            ' overload gets the same flag through DataqueryOps._Equals.
            m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' The branches are tried top to bottom and the first match wins, so one call adds at most one
    ''' criterion. For ("abc", "SW"), the "C" test and the "E"/empty test fail, then "SW" matches
    ''' and StartsWith with True is added.
    ''' </summary>
    Public Sub SetWhere_Ref_Import_Type_CD(ByVal value As String, ByVal QueryOption As String)
        ' Recognised option codes are "C", "E", "SW", "EW" and "ENC", plus an empty string. A
        ' blank value adds nothing whatever the option is.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Any code outside the recognised set, such as "X", falls through every branch and
            ' adds no criterion, without any error.
            If QueryOption = "C" Then
                ' "C" produces exactly the call SetWhere_Ref_Import_Type_CD_Contains makes.
                m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' VB's = treats a Nothing string as equal to String.Empty, so an option of
                ' Nothing, "" or "E" ends here. Or evaluates both comparisons, and neither can
                ' throw, because = on a Nothing string does not.
                m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" makes the same call as the StartsWith helper.
                m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" makes the same call as the EndsWith helper.
                m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" makes the same call as EqualsNoCase: _Equals plus True.
                m_DataQuery.AddCriteria("Ref_Import_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Each list item keeps its exact text, so " A" and "A" are separate entries.
    ''' </summary>
    Public Sub SetWhere_Ref_Import_Type_CD_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count. An empty list adds no criterion.
        If values.Count > 0 Then
            ' This path sets no "String" type name on the criterion, unlike the AddCriteria
            ' helpers for this column.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Ref_Import_Type_CD"
            ' InQuery is the operator. The single value field is left as NewQueryCriteria set it,
            ' because the candidate values go in StaticInValues.
            cr.op = DataqueryOps.InQuery
            ' The caller's List(Of String) is assigned as it is, with no trimming and no removal
            ' of duplicates, so a list holding "A" twice passes both copies on.
            cr.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Import_Type_CD_IsNull()
        ' No input is taken, so this always adds a criterion. String.Empty only fills the value
        ' argument.
        m_DataQuery.AddCriteria("Ref_Import_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull is paired with IsNull above. Each adds its own criterion, and neither reads or
    ''' removes criteria already on the query.
    ''' </summary>
    Public Sub SetWhere_Ref_Import_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Import_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Name_TX
    '
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Blank or Nothing input adds nothing. Non-blank input is passed untrimmed, so Equals must
        ' match any spaces it carries.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No fifth argument is passed. That is the only thing that separates this call from
            ' the one EqualsNoCase makes on the same column.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Any value with at least one non-space character passes, so "a" alone is enough to add a
    ''' Contains criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Startswith here and StartsWith in SetWhere_Name_TX are the same operator, since VB ignores
    ''' case in identifiers.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith uses the same guard, untrimmed value and trailing True as the other partial-match
    ''' helpers for Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The call differs from SetWhere_Name_TX_Equals only by the fifth argument True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("Bob", Nothing) fails the "C" test. It then passes the second test, because
    ''' Nothing = String.Empty is True in VB, so plain Equals without True is added.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Same option codes as SetWhere_Ref_Import_Type_CD. An empty or Nothing option gives plain
        ' Equals, and unknown codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first, so a value sent with option "C" never reaches the Equals
            ' branches.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch also catches an empty option. That is why an empty option gives
                ' Equals without the True flag rather than the "ENC" form.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True, the same call as SetWhere_Name_TX_StartsWith.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True, the same call as SetWhere_Name_TX_EndsWith.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals plus True, the call EqualsNoCase makes.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is passed on as given. Blank items and repeated names are not filtered out.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            ' DataQuery.NewQueryCriteria supplies the object, and only colname, op and
            ' StaticInValues are filled in.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Name_TX"
            cr.op = DataqueryOps.InQuery
            ' The list reference is assigned once. This InQuery criterion gets no DataType and no
            ' single value.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The method takes no argument, so there is nothing to skip. String.Empty only fills the value
    ''' slot, next to the "String" type name used for Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Each call adds one more criterion, even when an identical IsNotNull on Name_TX is already
    ''' there.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Source_Match_TX
    '
    Public Sub SetWhere_Source_Match_TX_Equals(ByVal value As String)
        ' Whitespace-only input counts as blank and adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Equals is the only Source_Match_TX helper taking a single value that passes no fifth
            ' argument.
            m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains uses the same guard as Equals: Nothing and whitespace-only text add nothing, and
    ''' anything else is passed untrimmed, with True.
    ''' </summary>
    Public Sub SetWhere_Source_Match_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' A value such as " x" passes the guard and reaches StartsWith with its leading space.
    ''' </summary>
    Public Sub SetWhere_Source_Match_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith uses the Contains guard. The operator is the only change in the call.
    ''' </summary>
    Public Sub SetWhere_Source_Match_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This uses the _Equals operator of plain Equals together with True, the flag the
    ''' partial-match helpers also pass.
    ''' </summary>
    Public Sub SetWhere_Source_Match_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("abc", "X") passes the value guard but matches none of "C", "E", "", "SW", "EW" or
    ''' "ENC", so the method returns without adding anything.
    ''' </summary>
    Public Sub SetWhere_Source_Match_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option is caught by the "E" test before "ENC" is checked.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value guard runs before any option test, so a blank value adds nothing even when
            ' the option is valid.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch. It is the only branch that passes no
                ' True.
                m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" makes the same call as SetWhere_Source_Match_TX_StartsWith.
                m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" makes the same call as SetWhere_Source_Match_TX_EndsWith.
                m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" makes the same call as SetWhere_Source_Match_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Source_Match_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Source_Match_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            ' The criterion is filled in field by field rather than through AddCriteria, which is
            ' why no type name appears on this path.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Source_Match_TX"
            cr.op = DataqueryOps.InQuery
            ' StaticInValues receives the caller's list with its items untouched.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The value slot gets String.Empty, because a null test needs no value to compare against.
    ''' </summary>
    Public Sub SetWhere_Source_Match_TX_IsNull()
        m_DataQuery.AddCriteria("Source_Match_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Calling IsNull and then IsNotNull on Source_Match_TX adds two separate criteria. The second
    ''' does not replace the first.
    ''' </summary>
    Public Sub SetWhere_Source_Match_TX_IsNotNull()
        m_DataQuery.AddCriteria("Source_Match_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Destination_Match_TX
    '
    Public Sub SetWhere_Destination_Match_TX_Equals(ByVal value As String)
        ' Blank or Nothing input adds nothing, and non-blank input keeps its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlike EqualsNoCase just below, this call passes no True flag.
            m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A value of only tabs or spaces trims to empty and adds nothing. String.Trim removes all
    ''' white-space characters, not only spaces.
    ''' </summary>
    Public Sub SetWhere_Destination_Match_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Startswith is the same DataqueryOps member as the StartsWith in the option overload. The
    ''' difference in spelling has no effect in VB.
    ''' </summary>
    Public Sub SetWhere_Destination_Match_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' The call has the same shape as Contains and StartsWith and differs only in the EndsWith
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Destination_Match_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This uses the operator of plain Equals, plus the True flag.
    ''' </summary>
    Public Sub SetWhere_Destination_Match_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("north", "EW") fails "C", fails "E"/empty and fails "SW", then matches "EW" and
    ''' adds EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Destination_Match_TX(ByVal value As String, ByVal QueryOption As String)
        ' Unknown option codes add no criterion and raise no error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first and gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing all reach this branch, because VB compares a Nothing string
                ' as equal to String.Empty.
                m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Destination_Match_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' There is no null check before Count, so passing Nothing throws NullReferenceException. An
    ''' empty list skips the block and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Destination_Match_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The object comes from DataQuery.NewQueryCriteria, the same source every IN_List
            ' helper in this class uses.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Destination_Match_TX"
            cr.op = DataqueryOps.InQuery
            ' Duplicate and blank entries in the list are passed on with it.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Each call adds a fresh criterion. Nothing here checks what the query already holds.
    ''' </summary>
    Public Sub SetWhere_Destination_Match_TX_IsNull()
        m_DataQuery.AddCriteria("Destination_Match_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' This uses the "String" type name, like the other Destination_Match_TX helpers.
    ''' </summary>
    Public Sub SetWhere_Destination_Match_TX_IsNotNull()
        m_DataQuery.AddCriteria("Destination_Match_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Name_TX
    '
    Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
        ' Whitespace-only input counts as blank and adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is not trimmed before it is handed on, so "Widget " keeps its trailing
            ' space.
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains passes True as its fifth argument, which plain Equals on this column does not.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Any non-blank text passes, so a single character such as "W" is a valid StartsWith search.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith is passed with True, behind the same Nothing-and-blank guard.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The operator passed is _Equals, the same as plain Equals. Only the added True differs.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("Widget", "ENC") fails "C", "E"/empty, "SW" and "EW", then matches "ENC" and adds
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option gives plain Equals without the True flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' An option of "C" stops at this first test.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This is the branch a Nothing or "" option takes, as well as "E".
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" makes the StartsWith helper's call.
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" makes the EndsWith helper's call.
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" makes the EqualsNoCase helper's call.
                m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passing Nothing throws at Count, while an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Only the column, the operator and the value list are filled in on the object
            ' NewQueryCriteria returns.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Name_TX"
            cr.op = DataqueryOps.InQuery
            ' Names in the list keep their exact text, spaces and letter case included.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' This takes no input and so cannot be skipped. Each call adds one IsNull criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The value slot is filled with String.Empty, as in IsNull.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Style_TX
    '
    Public Sub SetWhere_Item_Style_TX_Equals(ByVal value As String)
        ' Blank or Nothing input adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The text goes to _Equals with no trailing flag and no trimming.
            m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Blank or whitespace-only text is skipped, and anything else is sent to Contains with True.
    ''' </summary>
    Public Sub SetWhere_Item_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Startswith is the same member as StartsWith, since VB identifiers ignore case.
    ''' </summary>
    Public Sub SetWhere_Item_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith makes the same call as Contains, apart from the operator.
    ''' </summary>
    Public Sub SetWhere_Item_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The call differs from plain Equals on Item_Style_TX only by the added True.
    ''' </summary>
    Public Sub SetWhere_Item_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("slim", "") fails "C", then matches the second test through String.Empty, so plain
    ''' Equals is added without True.
    ''' </summary>
    Public Sub SetWhere_Item_Style_TX(ByVal value As String, ByVal QueryOption As String)
        ' Any code outside "C", "E", "SW", "EW" and "ENC" adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value guard has already passed when the option is examined.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing option is treated like "" here, because of how VB's = compares
                ' strings.
                m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Style_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' There is no null check ahead of Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Style_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Items are not examined before they are attached to the criterion.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Style_TX"
            cr.op = DataqueryOps.InQuery
            ' The list is assigned directly to StaticInValues. No DataType is set on this path.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull uses the "String" type name shared by the Item_Style_TX helpers.
    ''' </summary>
    Public Sub SetWhere_Item_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Style_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Each call adds a separate criterion, with no check for one already present.
    ''' </summary>
    Public Sub SetWhere_Item_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Size_TX
    '
    Public Sub SetWhere_Item_Size_TX_Equals(ByVal value As String)
        ' Sizes are free text, so each spelling of a size is its own value under Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The text is passed untrimmed, so " M" and "M" are handed over as different values.
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. A single character such as "L" passes the guard.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith receives the value with any surrounding spaces it carries.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard and same trailing True as Contains.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True. Plain Equals on Item_Size_TX passes no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("XL", "C") matches the first test and adds Contains with True. No later branch is
    ''' evaluated.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing or empty option takes the "E" branch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is checked before any Equals branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing land here without the True flag.
                m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passing Nothing throws NullReferenceException at Count. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion object comes from DataQuery.NewQueryCriteria, and three of its fields
            ' are set below.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Size_TX"
            cr.op = DataqueryOps.InQuery
            ' Each size string in the list is passed on exactly as written.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion, because it has no input to check.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Size_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion, because it has no input to check.
    ''' </summary>
    Public Sub SetWhere_Item_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Color_TX
    '
    Public Sub SetWhere_Item_Color_TX_Equals(ByVal value As String)
        ' Whitespace-only input counts as blank and adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No fifth argument is passed, unlike EqualsNoCase on Item_Color_TX.
            m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains gets the untrimmed value and True. For example, "red " is sent with its trailing
    ''' space.
    ''' </summary>
    Public Sub SetWhere_Item_Color_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Startswith and StartsWith are one member in VB, which does not distinguish identifier case.
    ''' </summary>
    Public Sub SetWhere_Item_Color_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith uses the same guard and the same trailing True as the other partial-match helpers.
    ''' </summary>
    Public Sub SetWhere_Item_Color_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' This is the Equals call with True added.
    ''' </summary>
    Public Sub SetWhere_Item_Color_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("blue", "SW") fails "C" and "E"/empty, then matches "SW" and adds StartsWith with
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Item_Color_TX(ByVal value As String, ByVal QueryOption As String)
        ' Unknown option codes leave the query unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first branch handles "C".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch handles "E", "" and a Nothing option alike.
                m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives the StartsWith call.
                m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives the EndsWith call.
                m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives the EqualsNoCase call.
                m_DataQuery.AddCriteria("Item_Color_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The only check made is Count &gt; 0. A Nothing list throws there.
    ''' </summary>
    Public Sub SetWhere_Item_Color_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The three fields set below are the whole criterion this path builds.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Color_TX"
            cr.op = DataqueryOps.InQuery
            ' StaticInValues receives the list with its blank or repeated colours left in.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty only fills the value slot for this null test.
    ''' </summary>
    Public Sub SetWhere_Item_Color_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Color_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Each call adds another criterion, even a duplicate.
    ''' </summary>
    Public Sub SetWhere_Item_Color_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Color_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Vendor_No_TX
    '
    Public Sub SetWhere_Item_Vendor_No_TX_Equals(ByVal value As String)
        ' Vendor numbers are compared as text, so leading zeros are significant.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The text is sent to _Equals as given, with no trailing flag.
            m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. Any non-blank vendor number text passes, digits or not.
    ''' </summary>
    Public Sub SetWhere_Item_Vendor_No_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. For example, "00" is a valid search and is sent as "00".
    ''' </summary>
    Public Sub SetWhere_Item_Vendor_No_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith follows the same guard as Contains.
    ''' </summary>
    Public Sub SetWhere_Item_Vendor_No_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True, the only difference from plain Equals on this column.
    ''' </summary>
    Public Sub SetWhere_Item_Vendor_No_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("123", "E") fails "C", then matches "E" and adds plain Equals with no True.
    ''' </summary>
    Public Sub SetWhere_Item_Vendor_No_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option gives plain Equals, and unknown codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Nothing and "" reach this branch as well as "E".
                m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" makes the StartsWith helper's call.
                m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" makes the EndsWith helper's call.
                m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" makes the EqualsNoCase helper's call.
                m_DataQuery.AddCriteria("Item_Vendor_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Item_Vendor_No_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            ' The object is obtained through DataQuery, and only colname, op and StaticInValues
            ' are filled in.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Vendor_No_TX"
            cr.op = DataqueryOps.InQuery
            ' Vendor numbers in the list stay as text, so leading zeros are kept as written.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No input is taken, so this IsNull criterion is added on every call.
    ''' </summary>
    Public Sub SetWhere_Item_Vendor_No_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Vendor_No_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' No input is taken, so this IsNotNull criterion is added on every call.
    ''' </summary>
    Public Sub SetWhere_Item_Vendor_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Vendor_No_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Cost_TX
    '
    Public Sub SetWhere_Item_Cost_TX_Equals(ByVal value As String)
        ' The blank test runs before any use of the value. Nothing and whitespace-only text return
        ' without a criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Item_Cost_TX is filtered as "String", so values compare as text. For example, "1.50"
            ' and "1.5" are different values here. Only text operations are offered for this
            ' column, with no range or greater-than helper.
            m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on cost text: "5" is sent as text with True, so it is a substring search, not a
    ''' comparison with an amount.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on cost text. For example, "1" is sent unchanged, and as a text prefix it covers
    ''' both "1.50" and "12.00".
    ''' </summary>
    Public Sub SetWhere_Item_Cost_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on cost text. For example, ".99" is sent as the suffix to look for, with True.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True. Cost text is passed as given, with no numeric formatting applied.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("9.99", "EW") fails "C", "E"/empty and "SW", then matches "EW" and adds EndsWith
    ''' with True for the text "9.99".
    ''' </summary>
    Public Sub SetWhere_Item_Cost_TX(ByVal value As String, ByVal QueryOption As String)
        ' Options behave as in SetWhere_Ref_Import_Type_CD. An empty or Nothing option gives plain
        ' Equals, and an unknown code adds nothing. Cost values are matched as text, not as
        ' amounts.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" or Nothing gives _Equals without True.
                m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Cost_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set on the criterion built here.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Cost_TX"
            cr.op = DataqueryOps.InQuery
            ' The list items are sent as text, so "1.5" and "1.50" in one list stay two separate
            ' entries.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull takes no input and adds a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Cost_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull takes no input and adds a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Cost_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Price_TX
    '
    Public Sub SetWhere_Item_Price_TX_Equals(ByVal value As String)
        ' Only the blank check guards this helper. Non-numeric text such as "n/a" is accepted as a
        ' price value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Item_Price_TX is passed as "String", so "10" and "10.00" do not match each other
            ' under Equals. A Contains search for "1" matches any price text holding that digit.
            m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. The price text is not parsed or checked.
    ''' </summary>
    Public Sub SetWhere_Item_Price_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on price text. For example, "2" as a prefix takes in "2.00" and "25.50" alike.
    ''' </summary>
    Public Sub SetWhere_Item_Price_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on price text. For example, ".00" is sent to find values whose text ends that way.
    ''' </summary>
    Public Sub SetWhere_Item_Price_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The call differs from plain Equals on Item_Price_TX only by True.
    ''' </summary>
    Public Sub SetWhere_Item_Price_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("3", "SW") fails "C" and "E"/empty, then matches "SW" and adds StartsWith with
    ''' True for "3".
    ''' </summary>
    Public Sub SetWhere_Item_Price_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing or empty option gives plain Equals, and an unrecognised code adds no
        ' criterion. Matching is on the stored text, not on a numeric price.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first test picks out "C".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch takes "E" as well as an empty or Nothing option.
                m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Price_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' There is no null check before Count, so a Nothing list throws. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Price_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion object comes from DataQuery.NewQueryCriteria, as in every IN_List
            ' helper here.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Price_TX"
            cr.op = DataqueryOps.InQuery
            ' Price strings in the list are kept exactly as written.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' String.Empty only fills the value slot. The "String" type name matches the other price
    ''' helpers.
    ''' </summary>
    Public Sub SetWhere_Item_Price_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Price_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Each call adds one more criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Price_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Price_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_UPC_TX
    '
    Public Sub SetWhere_Item_UPC_TX_Equals(ByVal value As String)
        ' The blank check is the only guard. Letters in a UPC value are not rejected.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' UPC codes are filtered as text, so leading zeros count. For example, "012345" and
            ' "12345" are different values.
            m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For example, "345" is a substring search anywhere in the code text.
    ''' </summary>
    Public Sub SetWhere_Item_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. For example, "0" as a prefix takes in every code whose text begins
    ''' with a zero.
    ''' </summary>
    Public Sub SetWhere_Item_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True. This searches on the last digits of the code text.
    ''' </summary>
    Public Sub SetWhere_Item_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True, the only difference from plain Equals on Item_UPC_TX.
    ''' </summary>
    Public Sub SetWhere_Item_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("012", "C") matches the first test and adds Contains with True for "012", leading
    ''' zero included.
    ''' </summary>
    Public Sub SetWhere_Item_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        ' For partial UPC lookups, use "SW" or "EW" rather than "E", which needs the full text.
        ' Any other code adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch, which passes no True.
                m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Item_UPC_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds no criterion.
        If values.Count > 0 Then
            ' The object is filled in field by field. No DataType is set.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_UPC_TX"
            cr.op = DataqueryOps.InQuery
            ' Codes in the list keep their leading zeros, because no conversion is done.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull is added on every call, with no input.
    ''' </summary>
    Public Sub SetWhere_Item_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("Item_UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull is added on every call, with no input.
    ''' </summary>
    Public Sub SetWhere_Item_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_UPC1_TX
    '
    Public Sub SetWhere_Item_UPC1_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only text return early, and any other text is sent untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Item_UPC1_TX is matched as text, in the same way as Item_UPC_TX. Leading zeros and
            ' any spacing inside the value are significant.
            m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on the Item_UPC1_TX column only. The other UPC columns are not searched
    ''' by this call.
    ''' </summary>
    Public Sub SetWhere_Item_UPC1_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. The prefix is sent unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_UPC1_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True behind the shared guard.
    ''' </summary>
    Public Sub SetWhere_Item_UPC1_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals plus True.
    ''' </summary>
    Public Sub SetWhere_Item_UPC1_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("99", "X") passes the value guard but matches no option code, so nothing is added.
    ''' </summary>
    Public Sub SetWhere_Item_UPC1_TX(ByVal value As String, ByVal QueryOption As String)
        ' Same option codes as the other text columns. An empty or Nothing option yields plain
        ' Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_UPC1_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Item_UPC1_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion is taken from DataQuery.NewQueryCriteria, and three of its fields are
            ' set.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_UPC1_TX"
            cr.op = DataqueryOps.InQuery
            ' The list is assigned as it is, with blank and repeated codes left in.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion on Item_UPC1_TX.
    ''' </summary>
    Public Sub SetWhere_Item_UPC1_TX_IsNull()
        m_DataQuery.AddCriteria("Item_UPC1_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion on Item_UPC1_TX.
    ''' </summary>
    Public Sub SetWhere_Item_UPC1_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_UPC1_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_UPC2_TX
    '
    Public Sub SetWhere_Item_UPC2_TX_Equals(ByVal value As String)
        ' The guard uses Trim only for the test. The value sent keeps any spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Item_UPC2_TX is compared as text; blank input adds nothing.
            m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. This searches only Item_UPC2_TX.
    ''' </summary>
    Public Sub SetWhere_Item_UPC2_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True and the untrimmed prefix.
    ''' </summary>
    Public Sub SetWhere_Item_UPC2_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True and the untrimmed suffix.
    ''' </summary>
    Public Sub SetWhere_Item_UPC2_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The same _Equals operator as plain Equals, with True added.
    ''' </summary>
    Public Sub SetWhere_Item_UPC2_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("5", Nothing) fails "C", then matches the second test because Nothing =
    ''' String.Empty, so plain Equals is added.
    ''' </summary>
    Public Sub SetWhere_Item_UPC2_TX(ByVal value As String, ByVal QueryOption As String)
        ' An unknown option code adds no criterion, with no error raised.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first branch covers "C".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch covers "E", "" and Nothing.
                m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_UPC2_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The only condition is Count &gt; 0. Nothing throws there.
    ''' </summary>
    Public Sub SetWhere_Item_UPC2_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' No type name is set on this criterion, unlike the AddCriteria helpers.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_UPC2_TX"
            cr.op = DataqueryOps.InQuery
            ' The code strings are passed on unchanged.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' A fresh IsNull criterion is added on each call.
    ''' </summary>
    Public Sub SetWhere_Item_UPC2_TX_IsNull()
        m_DataQuery.AddCriteria("Item_UPC2_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' A fresh IsNotNull criterion is added on each call.
    ''' </summary>
    Public Sub SetWhere_Item_UPC2_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_UPC2_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_UPC3_TX
    '
    Public Sub SetWhere_Item_UPC3_TX_Equals(ByVal value As String)
        ' Nothing and blank values return here without touching the query.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Item_UPC3_TX is compared as text. To search a code across all four UPC columns, call
            ' each column's helper in turn.
            m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True, limited to Item_UPC3_TX.
    ''' </summary>
    Public Sub SetWhere_Item_UPC3_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. Startswith and StartsWith are one member in VB.
    ''' </summary>
    Public Sub SetWhere_Item_UPC3_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True behind the shared guard.
    ''' </summary>
    Public Sub SetWhere_Item_UPC3_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_UPC3_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("7", "ENC") fails "C", "E"/empty, "SW" and "EW", then matches "ENC" and adds
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_UPC3_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option yields the Equals call without the True flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E" and empty options reach this branch.
                m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_UPC3_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Item_UPC3_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion object comes from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_UPC3_TX"
            cr.op = DataqueryOps.InQuery
            ' The list reference goes into StaticInValues with its items unchanged.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull takes no input and always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_UPC3_TX_IsNull()
        m_DataQuery.AddCriteria("Item_UPC3_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull takes no input and always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_UPC3_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_UPC3_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Qty_TX
    '
    Public Sub SetWhere_Item_Qty_TX_Equals(ByVal value As String)
        ' The quantity text is not parsed, so "ten" passes the guard just as "10" does.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Quantities are passed as "String", so "5" and "5.0" differ. A StartsWith search for
            ' "1" matches "1", "10" and "150" alike.
            m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For example, "0" as a substring takes in "10" and "105" alike.
    ''' </summary>
    Public Sub SetWhere_Item_Qty_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True, sent with the untrimmed prefix.
    ''' </summary>
    Public Sub SetWhere_Item_Qty_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on quantity text. For example, "0" as a suffix takes in "10" and "200" but not
    ''' "105".
    ''' </summary>
    Public Sub SetWhere_Item_Qty_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True, the only change from plain Equals.
    ''' </summary>
    Public Sub SetWhere_Item_Qty_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("12", "E") fails "C", then matches "E" and adds _Equals without True for the text
    ''' "12".
    ''' </summary>
    Public Sub SetWhere_Item_Qty_TX(ByVal value As String, ByVal QueryOption As String)
        ' Quantities are matched as text under every option. Any code outside the recognised set
        ' adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give plain _Equals.
                m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Qty_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Qty_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set on this criterion.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Qty_TX"
            cr.op = DataqueryOps.InQuery
            ' Quantities in the list stay as text, so "5" and "05" are separate entries.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Each call adds an IsNull criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Qty_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Qty_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Each call adds an IsNotNull criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Qty_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Qty_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Pkg_Qty_TX
    '
    Public Sub SetWhere_Item_Pkg_Qty_TX_Equals(ByVal value As String)
        ' Only the blank test guards this helper. The text is sent as given.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Item_Pkg_Qty_TX is text, just like Item_Qty_TX, and no numeric comparison helper
            ' exists for it.
            m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on the package quantity text.
    ''' </summary>
    Public Sub SetWhere_Item_Pkg_Qty_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. For example, "1" as a prefix takes in "1", "12" and "144".
    ''' </summary>
    Public Sub SetWhere_Item_Pkg_Qty_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True behind the shared guard.
    ''' </summary>
    Public Sub SetWhere_Item_Pkg_Qty_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Pkg_Qty_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("6", "C") matches "C" first and adds Contains with True. The remaining tests are
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Item_Pkg_Qty_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing or empty option takes the "E" branch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Pkg_Qty_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The object is built through DataQuery.NewQueryCriteria and filled in below.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Pkg_Qty_TX"
            cr.op = DataqueryOps.InQuery
            ' Items are passed on unchecked.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Pkg_Qty_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Pkg_Qty_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Pkg_Qty_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Creat_DT
    '
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate runs before CDate, so unparseable text adds nothing instead of throwing an
        ' InvalidCastException. Both functions follow the current culture's date format, so the
        ' same string can name different days on differently configured machines.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' CDate yields a full DateTime, and text without a time part converts to midnight of
            ' that day. Unlike the DateTrunc helper, no TruncDate flag is set here, so the
            ' criterion carries exactly the converted value.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument overload holds no logic of its own. Every rule about which criterion is
    ''' built lives in the three-argument overload it forwards to.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always passes True for TruncDateField. To send False, call the
        ' three-argument overload.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Cases: a valid start and a valid end give Between. A valid start with a blank, Nothing or
    ''' unparseable end gives _Equals on the start. A blank start adds nothing. A non-blank start
    ''' that IsDate rejects also adds nothing, even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start value decides whether anything is added. A Nothing or blank start adds no
        ' criterion, even when EndValue holds a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing as well as for bad text. A missing or unparseable
            ' end therefore drops to the single-date branch below rather than producing a Between.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is built by filling a NewQueryCriteria object, not through
                ' AddCriteria. Start and end are converted as given, with no check that the end
                ' falls after the start.
                Dim cr As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                ' The column name matches the one the Creat_DT AddCriteria helpers pass.
                cr.colname = "Creat_DT"
                ' The start is converted with CDate only after IsDate has accepted it, so this
                ' conversion does not throw.
                cr.value = CDate(StartValue)
                ' The end is converted the same way. Both ends keep whatever time of day their
                ' text gives.
                cr.Endvalue = CDate(EndValue)
                ' Between takes both value and Endvalue from this one criterion.
                cr.op = DataqueryOps.Between
                ' The caller's flag is copied here. The two-argument overload always passes True.
                cr.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' This branch is reached when the start parses and the end does not, so a
                ' half-filled range becomes a match on the start date alone.
                Dim cr As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                ' The same column name as in the Between branch.
                cr.colname = "Creat_DT"
                ' Only the start is converted. EndValue is ignored on this path.
                cr.value = CDate(StartValue)
                ' _Equals compares against the single start value.
                cr.op = DataqueryOps._Equals
                ' The same TruncDateField the caller passed, so the flag covers both branches.
                cr.TruncDate = TruncDateField
                ' DataType is set to "DateTime" in this branch and in DateTrunc, but not in the
                ' Between branch above.
                cr.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The guard is the same as in SetWhere_Creat_DT_Equals: Nothing, blank or unparseable text
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' This has the same effect as the single-date branch of SetWhere_Creat_DT_Range, with
        ' TruncDate fixed at True regardless of any caller choice.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The object is built through m_DataQuery.NewQueryCriteria, as in the range helper,
            ' not through AddCriteria.
            Dim cr As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            ' The column name is the same as in the other Creat_DT helpers.
            cr.colname = "Creat_DT"
            ' IsDate has already accepted the text, so CDate here does not throw.
            cr.value = CDate(value)
            ' The operator is _Equals. TruncDate on the next line is what sets this apart from
            ' SetWhere_Creat_DT_Equals.
            cr.op = DataqueryOps._Equals
            ' The flag is fixed at True, with no parameter to change it.
            cr.TruncDate = True
            ' DataType is set to "DateTime", matching the single-date branch of the range helper.
            cr.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' The value is used as received. Time of day is included in what GreaterThan compares.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' The parameter is a DateTime, not a string, so there is no parsing or blank check.
        ' Passing Nothing from VB gives DateTime.MinValue, and a criterion is still added.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' LessThan takes a DateTime, so no IsDate or CDate step is needed. A range built from
    ''' GreaterThan and LessThan adds two separate criteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' Like GreaterThan, this always adds a criterion; callers must skip the call themselves
        ' when they have no bound.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' This takes no input, so a criterion is added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' The empty string only fills the value slot. The DateTime type name is kept so that all
        ' Creat_DT criteria share one type.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' The IsNotNull counterpart. It also adds a criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    '
    'Creat_BY
    '
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Blank or Nothing input adds nothing. Non-blank input is passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' _Equals with no fifth argument. EqualsNoCase below adds True.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. Whitespace-only input returns without a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True and the untrimmed prefix.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True behind the shared guard.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals plus True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("adm", "SW") fails "C" and "E"/empty, then matches "SW" and adds StartsWith with
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option gives plain Equals without True. Use "ENC" for the call that
        ' passes True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty one adds no criterion.
        If values.Count > 0 Then
            ' The criterion is made through DataQuery.NewQueryCriteria and filled in field by
            ' field.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Creat_BY"
            cr.op = DataqueryOps.InQuery
            ' The names in the list are passed on exactly as given.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Mod_DT
    '
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' IsDate must pass before CDate runs. That way bad or blank text adds nothing rather than
        ' raising, and parsing follows the current culture.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' CDate runs only after IsDate accepts the text. Text with no time part converts to
            ' midnight, and no TruncDate flag is set on this path.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument overload only forwards. All branching happens in the three-argument
    ''' overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The default overload passes True for TruncDateField, the same as the Creat_DT range
        ' helper.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Cases: both dates valid give Between. Only the start valid gives _Equals on the start. A
    ''' blank start, or a non-blank start that IsDate rejects, adds nothing whatever EndValue holds.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A blank or Nothing start adds nothing at all, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Only when both strings parse does this produce a Between. IsDate is False for a
            ' Nothing end, so that case goes to the Equals branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Start and end are not compared, so a reversed pair is passed through unchanged.
                Dim cr As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                ' The column name matches the Mod_DT AddCriteria helpers.
                cr.colname = "Mod_DT"
                ' IsDate has already passed, so CDate on the start does not throw.
                cr.value = CDate(StartValue)
                ' The end is converted the same way, and any time of day it carries is kept.
                cr.Endvalue = CDate(EndValue)
                ' Between takes both ends from this criterion.
                cr.op = DataqueryOps.Between
                ' The caller's flag. The two-argument overload passes True.
                cr.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' This branch is reached when only the start parses, including the case of a blank
                ' or Nothing end.
                Dim cr As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                ' The same column name as the Between branch.
                cr.colname = "Mod_DT"
                ' Only the start is converted here.
                cr.value = CDate(StartValue)
                ' _Equals against the start value alone.
                cr.op = DataqueryOps._Equals
                ' The same flag as the Between branch, taken from the caller.
                cr.TruncDate = TruncDateField
                ' Of the two range branches, only this one sets DataType.
                cr.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' The guard is the same as in Mod_DT_Equals, so blank or unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' Same as the single-date path of the range helper, but TruncDate is always True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The criterion is built with m_DataQuery.NewQueryCriteria rather than AddCriteria.
            Dim cr As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            ' The column name is shared with the other Mod_DT helpers.
            cr.colname = "Mod_DT"
            ' IsDate has accepted the text, so CDate does not throw here.
            cr.value = CDate(value)
            ' The operator is _Equals, as in Mod_DT_Equals. The fixed TruncDate on the next line
            ' is the difference.
            cr.op = DataqueryOps._Equals
            ' TruncDate is fixed at True. No overload takes it as a parameter.
            cr.TruncDate = True
            ' DataType is set to "DateTime", as in the range helper's single-date branch.
            cr.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' The DateTime is passed as received, time of day included.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' DateTime input cannot be blank, so this always adds a criterion. A Nothing argument
        ' arrives as DateTime.MinValue.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' No conversion step is needed, since the parameter is already a DateTime.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' Always adds a criterion, with no validation of the DateTime it receives.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' This takes no input and adds an IsNull criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' This takes no input and adds an IsNotNull criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    '
    'Mod_BY
    '
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Whitespace-only input counts as blank and adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' _Equals without True. The text is passed untrimmed.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True behind the Nothing-and-blank guard.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. Startswith is the same member in VB.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True, the only change from plain Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("ops", "EW") fails "C", "E"/empty and "SW", then matches "EW" and adds EndsWith
    ''' with True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' Any unrecognised option code leaves the query unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set on this criterion.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Mod_BY"
            cr.op = DataqueryOps.InQuery
            ' The list is assigned unchanged.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Activ_YN
    '
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Only the blank test guards this helper. "Y " passes and keeps its trailing space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Activ_YN is filtered as free text, so any non-blank string is accepted, not only
            ' single flag letters.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on the flag text.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. For example, "Y" as a prefix also takes in longer text such as "Yes".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True behind the shared guard.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("Y", "") fails "C", then matches the second test through String.Empty and adds
    ''' plain _Equals for "Y".
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' For a flag column, "E" or "ENC" are the options that match the whole value. "C", "SW"
        ' and "EW" also match longer text that holds the letter.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As Generic.List(Of String))
        ' A list such as "Y" and "N" is only considered when Count is above zero. A Nothing list
        ' throws.
        If values.Count > 0 Then
            ' The object comes from DataQuery.NewQueryCriteria and gets three fields.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Activ_YN"
            cr.op = DataqueryOps.InQuery
            ' A list holding both "Y" and "N" is passed on as it is.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Import_Type_Name_TX
    '
    Public Sub SetWhere_Import_Type_Name_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only text return without a criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input adds nothing, and non-blank input is passed with its surrounding spaces.
            m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True and the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Import_Type_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. The two spellings of the operator are one member.
    ''' </summary>
    Public Sub SetWhere_Import_Type_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Import_Type_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True, the only change from plain Equals.
    ''' </summary>
    Public Sub SetWhere_Import_Type_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("csv", "C") matches the first test and adds Contains with True.
    ''' </summary>
    Public Sub SetWhere_Import_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option gives plain Equals, and unknown codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Import_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Import_Type_Name_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion is built through DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Import_Type_Name_TX"
            cr.op = DataqueryOps.InQuery
            ' The names in the list are kept exactly as written.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Import_Type_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Import_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Import_Type_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Import_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Cost_Discount_TX
    '
    Public Sub SetWhere_Item_Cost_Discount_TX_Equals(ByVal value As String)
        ' The discount text is not parsed, so "10%" passes the guard as it is.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Item_Cost_Discount_TX is filtered as text, so "5" and "5.00" are different values,
            ' and no range helper exists.
            m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For example, "5" as a substring takes in "5", "15" and "0.5".
    ''' </summary>
    Public Sub SetWhere_Item_Cost_Discount_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True and the untrimmed prefix.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_Discount_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on discount text. For example, "%" as a suffix takes in every value written with a
    ''' percent sign.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_Discount_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_Discount_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("10", "SW") fails "C" and "E"/empty, then matches "SW" and adds StartsWith with
    ''' True for "10".
    ''' </summary>
    Public Sub SetWhere_Item_Cost_Discount_TX(ByVal value As String, ByVal QueryOption As String)
        ' Options behave as for the other text columns; the discount is matched as text, never as
        ' a number.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Cost_Discount_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_Discount_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Three fields are set on the object from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Cost_Discount_TX"
            cr.op = DataqueryOps.InQuery
            ' The discount strings are passed on as text.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_Discount_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Cost_Discount_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Cost_Discount_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Cost_Discount_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Sugg_Price_TX
    '
    Public Sub SetWhere_Item_Sugg_Price_TX_Equals(ByVal value As String)
        ' Only blankness is checked, and the price text is sent untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Suggested prices compare as text, so "2.5" does not equal "2.50".
            m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on the suggested price text.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Price_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. For example, "19" as a prefix takes in "19.99" and "195".
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Price_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True. For example, ".95" is sent as the suffix.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Price_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Price_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("4.99", "E") fails "C", then matches "E" and adds plain _Equals.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Price_TX(ByVal value As String, ByVal QueryOption As String)
        ' An unknown option code adds no criterion. An empty or Nothing option gives plain Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Sugg_Price_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Price_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion object comes from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Sugg_Price_TX"
            cr.op = DataqueryOps.InQuery
            ' The price strings in the list are kept as written.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Price_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Sugg_Price_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Price_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Sugg_Price_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Sugg_Margin_TX
    '
    Public Sub SetWhere_Item_Sugg_Margin_TX_Equals(ByVal value As String)
        ' Only the blank test guards this helper. The margin text is not parsed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Item_Sugg_Margin_TX is text, so a search with or without a trailing "%" gives
            ' different results under Equals.
            m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For example, "%" as a substring takes in every margin written with a
    ''' percent sign.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Margin_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. For example, "3" takes in "30%" and "35" alike.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Margin_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True behind the shared guard.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Margin_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Margin_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("25", "ENC") fails "C", "E"/empty, "SW" and "EW", then matches "ENC" and adds
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Margin_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing or empty option is caught by the "E" test, before the "ENC" branch is checked.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Margin_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Sugg_Margin_TX"
            cr.op = DataqueryOps.InQuery
            ' Margin strings are passed on unchanged.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Margin_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Sugg_Margin_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Sugg_Margin_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Category_TX
    '
    Public Sub SetWhere_Item_Category_TX_Equals(ByVal value As String)
        ' _Equals with no trailing flag follows for any non-blank text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank or Nothing input adds nothing. Non-blank input keeps any surrounding spaces.
            m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on the category text.
    ''' </summary>
    Public Sub SetWhere_Item_Category_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. Startswith and StartsWith are one member in VB.
    ''' </summary>
    Public Sub SetWhere_Item_Category_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Category_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Category_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("dairy", Nothing) fails "C", then matches the second test because Nothing =
    ''' String.Empty, so plain _Equals is added.
    ''' </summary>
    Public Sub SetWhere_Item_Category_TX(ByVal value As String, ByVal QueryOption As String)
        ' Recognised option codes are "C", "E", "SW", "EW" and "ENC". Anything else adds no
        ' criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Category_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Item_Category_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            ' The object comes from DataQuery.NewQueryCriteria and gets three fields.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Category_TX"
            cr.op = DataqueryOps.InQuery
            ' Category names in the list are passed on as given.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Category_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Category_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Category_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Category_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Dept_TX
    '
    Public Sub SetWhere_Item_Dept_TX_Equals(ByVal value As String)
        ' The blank test uses a trimmed copy. The original text goes to AddCriteria.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Whitespace-only input counts as blank and adds nothing.
            m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True and the untrimmed value.
    ''' </summary>
    Public Sub SetWhere_Item_Dept_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Dept_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Dept_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True, the only change from plain Equals.
    ''' </summary>
    Public Sub SetWhere_Item_Dept_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("produce", "C") matches "C" first and adds Contains with True.
    ''' </summary>
    Public Sub SetWhere_Item_Dept_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option gives plain Equals without the True flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Dept_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Dept_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion is built through DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Dept_TX"
            cr.op = DataqueryOps.InQuery
            ' Department names in the list are passed on unchanged.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Dept_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Dept_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Dept_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Dept_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Ingredients_TX
    '
    Public Sub SetWhere_Item_Ingredients_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only text return without a criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Long free text suits "C" better than Equals, which needs the whole stored value.
            m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For example, "salt" as a substring takes in any ingredients text that
    ''' holds it.
    ''' </summary>
    Public Sub SetWhere_Item_Ingredients_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Ingredients_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Ingredients_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("salt", "C") matches the first test and adds Contains with True for "salt".
    ''' </summary>
    Public Sub SetWhere_Item_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        ' An unknown option code adds no criterion and raises no error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Ingredients_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Ingredients_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Three fields are set on the object from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Ingredients_TX"
            cr.op = DataqueryOps.InQuery
            ' Each list item must equal a whole stored value to count as a member, so partial
            ' ingredient text in the list is compared as a full value.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Mfg_TX
    '
    Public Sub SetWhere_Item_Mfg_TX_Equals(ByVal value As String)
        ' _Equals follows, with no fifth argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input adds nothing, and non-blank input is passed untrimmed.
            m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on the manufacturer text.
    ''' </summary>
    Public Sub SetWhere_Item_Mfg_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True and the untrimmed prefix.
    ''' </summary>
    Public Sub SetWhere_Item_Mfg_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Mfg_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Mfg_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("acme", "EW") fails "C", "E"/empty and "SW", then matches "EW" and adds EndsWith
    ''' with True.
    ''' </summary>
    Public Sub SetWhere_Item_Mfg_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing or empty option takes the "E" branch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Mfg_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Mfg_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Mfg_TX"
            cr.op = DataqueryOps.InQuery
            ' Manufacturer names are passed on as written.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Mfg_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Mfg_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Mfg_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Mfg_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_PLU_TX
    '
    Public Sub SetWhere_Item_PLU_TX_Equals(ByVal value As String)
        ' The blank test is the only guard. The PLU text is not checked for digits.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' PLU codes are compared as text, so leading zeros are significant. For example,
            ' "04011" and "4011" differ.
            m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For example, "40" matches anywhere in the PLU text.
    ''' </summary>
    Public Sub SetWhere_Item_PLU_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. The prefix keeps any leading zeros.
    ''' </summary>
    Public Sub SetWhere_Item_PLU_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True, for searching on the last digits.
    ''' </summary>
    Public Sub SetWhere_Item_PLU_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_PLU_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("401", "SW") fails "C" and "E"/empty, then matches "SW" and adds StartsWith with
    ''' True for "401".
    ''' </summary>
    Public Sub SetWhere_Item_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        ' To look up a PLU by its leading digits, use "SW". Unknown codes add no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_PLU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Item_PLU_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            ' The criterion object comes from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_PLU_TX"
            cr.op = DataqueryOps.InQuery
            ' PLU strings in the list keep their leading zeros, because nothing converts them.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("Item_PLU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_PLU_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Desc_TX
    '
    Public Sub SetWhere_Item_Desc_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only text return early.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input adds nothing. Non-blank input keeps its spaces, which an Equals search
            ' then has to match.
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. This is the partial search for free description text.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True, the only change from plain Equals.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("organic", "C") matches the first test and adds Contains with True.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option gives plain Equals, and unknown codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Three fields are set on the object from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Desc_TX"
            cr.op = DataqueryOps.InQuery
            ' The descriptions are passed on as given.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Desc_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Unit_TX
    '
    Public Sub SetWhere_Item_Unit_TX_Equals(ByVal value As String)
        ' The unit text is sent untrimmed to _Equals, with no flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Item_Unit_TX is free text, so every spelling of a unit is its own value under
            ' Equals.
            m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For example, "oz" as a substring takes in "oz" and "fl oz".
    ''' </summary>
    Public Sub SetWhere_Item_Unit_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Unit_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Unit_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Unit_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("kg", "ENC") reaches the last test and adds _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Unit_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing or empty option takes the "E" branch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Unit_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Unit_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Unit_TX"
            cr.op = DataqueryOps.InQuery
            ' Each spelling of a unit in the list stays its own entry.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Unit_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Unit_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Unit_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Unit_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Sub_Category_TX
    '
    Public Sub SetWhere_Item_Sub_Category_TX_Equals(ByVal value As String)
        ' _Equals follows for any non-blank value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Whitespace-only input counts as blank and adds nothing.
            m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on the sub-category text.
    ''' </summary>
    Public Sub SetWhere_Item_Sub_Category_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Sub_Category_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Sub_Category_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Item_Sub_Category_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("snacks", "") fails "C", then matches the second test through String.Empty and
    ''' adds plain _Equals.
    ''' </summary>
    Public Sub SetWhere_Item_Sub_Category_TX(ByVal value As String, ByVal QueryOption As String)
        ' Unknown option codes leave the query unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Sub_Category_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Item_Sub_Category_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            ' The criterion object comes from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Sub_Category_TX"
            cr.op = DataqueryOps.InQuery
            ' Sub-category names are passed on as given.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Sub_Category_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Sub_Category_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Sub_Category_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Sub_Category_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Item_Import_Vendor_TX
    '
    Public Sub SetWhere_Item_Import_Vendor_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only text return without a criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank or Nothing input adds nothing. Non-blank input is passed as given.
            m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on the vendor text.
    ''' </summary>
    Public Sub SetWhere_Item_Import_Vendor_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True and the untrimmed prefix.
    ''' </summary>
    Public Sub SetWhere_Item_Import_Vendor_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Item_Import_Vendor_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True, the only change from plain Equals.
    ''' </summary>
    Public Sub SetWhere_Item_Import_Vendor_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("north", "SW") fails "C" and "E"/empty, then matches "SW" and adds StartsWith with
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Item_Import_Vendor_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option gives plain Equals without True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Item_Import_Vendor_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Import_Vendor_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Three fields are set on the object from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Item_Import_Vendor_TX"
            cr.op = DataqueryOps.InQuery
            ' Vendor names are passed on unchanged.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Import_Vendor_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Import_Vendor_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Import_Vendor_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Import_Vendor_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Food_Stamps_YN
    '
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Food_Stamps_YN is filtered as free text, so any non-blank string is accepted as the
            ' flag value.
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For example, "Y" as a substring also takes in longer flag text that
    ''' holds it.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("N", "E") fails "C", then matches "E" and adds _Equals without True for "N".
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        ' For a flag, "E" or "ENC" match the whole value. The partial options also match longer
        ' text that holds the letter.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            ' The criterion is made through DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Food_Stamps_YN"
            cr.op = DataqueryOps.InQuery
            ' Flag values such as "Y" and "N" are passed on as text.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Tax_YN
    '
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        ' Whitespace-only input returns early. Other text is sent untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Tax_YN accepts any non-blank text, not only a single flag letter.
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on the flag text.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("Y", "C") matches the first test and adds Contains with True for "Y".
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option takes the "E" branch, and unknown codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds no criterion.
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Tax_YN"
            cr.op = DataqueryOps.InQuery
            ' The list's flag strings are kept as written.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Tax1_TX
    '
    Public Sub SetWhere_Tax1_TX_Equals(ByVal value As String)
        ' Only blankness is checked. The rate text is not parsed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Tax1_TX is compared as text, so "0" and "0.00" are different values here.
            m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True. For example, "0" takes in any Tax1_TX text holding a zero.
    ''' </summary>
    Public Sub SetWhere_Tax1_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True. For example, "0." takes in "0.05" and "0.075".
    ''' </summary>
    Public Sub SetWhere_Tax1_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax1_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Tax1_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("0.05", "SW") fails "C" and "E"/empty, then matches "SW" and adds StartsWith with
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Tax1_TX(ByVal value As String, ByVal QueryOption As String)
        ' Options behave as for the other text columns, and unknown codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Tax1_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax1_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion object comes from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Tax1_TX"
            cr.op = DataqueryOps.InQuery
            ' Rate strings are kept as text, so "0.1" and "0.10" stay separate entries.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax1_TX_IsNull()
        m_DataQuery.AddCriteria("Tax1_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax1_TX_IsNotNull()
        m_DataQuery.AddCriteria("Tax1_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Tax2_TX
    '
    Public Sub SetWhere_Tax2_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only text return without a criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Tax2_TX is compared as text, with no numeric or range helper.
            m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on Tax2_TX only. The other numbered tax columns each have their own
    ''' helpers.
    ''' </summary>
    Public Sub SetWhere_Tax2_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax2_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax2_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Tax2_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("7", "X") passes the value guard but matches no option code, so nothing is added.
    ''' </summary>
    Public Sub SetWhere_Tax2_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing or empty option gives plain Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Tax2_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Tax2_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Three fields are set on the object from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Tax2_TX"
            cr.op = DataqueryOps.InQuery
            ' The list is assigned unchanged.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax2_TX_IsNull()
        m_DataQuery.AddCriteria("Tax2_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax2_TX_IsNotNull()
        m_DataQuery.AddCriteria("Tax2_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Tax3_TX
    '
    Public Sub SetWhere_Tax3_TX_Equals(ByVal value As String)
        ' The guard trims only for the test, and the untrimmed value is sent.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Tax3_TX is matched as text; blank input adds nothing.
            m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on Tax3_TX.
    ''' </summary>
    Public Sub SetWhere_Tax3_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax3_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax3_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Tax3_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("1", Nothing) fails "C", then matches the second test because Nothing =
    ''' String.Empty, so plain _Equals is added.
    ''' </summary>
    Public Sub SetWhere_Tax3_TX(ByVal value As String, ByVal QueryOption As String)
        ' Unknown option codes add no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Tax3_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax3_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Tax3_TX"
            cr.op = DataqueryOps.InQuery
            ' The rate strings are passed on as written.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax3_TX_IsNull()
        m_DataQuery.AddCriteria("Tax3_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax3_TX_IsNotNull()
        m_DataQuery.AddCriteria("Tax3_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Tax4_TX
    '
    Public Sub SetWhere_Tax4_TX_Equals(ByVal value As String)
        ' Only the blank test guards this helper.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Tax4_TX is matched as text, so number formatting must agree exactly under Equals.
            m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on Tax4_TX.
    ''' </summary>
    Public Sub SetWhere_Tax4_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax4_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax4_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True, the only change from plain Equals.
    ''' </summary>
    Public Sub SetWhere_Tax4_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("8", "EW") fails "C", "E"/empty and "SW", then matches "EW" and adds EndsWith with
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Tax4_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty or Nothing option takes the "E" branch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Tax4_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Tax4_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion object comes from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Tax4_TX"
            cr.op = DataqueryOps.InQuery
            ' The list items are passed on unchanged.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax4_TX_IsNull()
        m_DataQuery.AddCriteria("Tax4_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax4_TX_IsNotNull()
        m_DataQuery.AddCriteria("Tax4_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Tax5_TX
    '
    Public Sub SetWhere_Tax5_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Tax5_TX is compared as text; whitespace-only input adds nothing.
            m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on Tax5_TX.
    ''' </summary>
    Public Sub SetWhere_Tax5_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax5_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax5_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Tax5_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("5", "ENC") reaches the last test and adds _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Tax5_TX(ByVal value As String, ByVal QueryOption As String)
        ' Unknown option codes leave the query unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" is tested first.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing reach this branch.
                m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Tax5_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax5_TX_IN_List(ByVal values As Generic.List(Of String))
        If values.Count > 0 Then
            ' Three fields are set on the object from DataQuery.NewQueryCriteria.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Tax5_TX"
            cr.op = DataqueryOps.InQuery
            ' Rate strings are kept as text.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax5_TX_IsNull()
        m_DataQuery.AddCriteria("Tax5_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax5_TX_IsNotNull()
        m_DataQuery.AddCriteria("Tax5_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    '
    'Tax6_TX
    '
    Public Sub SetWhere_Tax6_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only text return without a criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Tax6_TX is compared as text, just like the other numbered tax columns.
            m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with True on Tax6_TX.
    ''' </summary>
    Public Sub SetWhere_Tax6_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax6_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith with True.
    ''' </summary>
    Public Sub SetWhere_Tax6_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Tax6_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Example: ("6", "C") matches the first test and adds Contains with True for "6".
    ''' </summary>
    Public Sub SetWhere_Tax6_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing or empty option gives plain Equals, and unknown codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' "C" gives Contains with True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E", "" and Nothing give _Equals without True.
                m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives StartsWith with True.
                m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives EndsWith with True.
                m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives _Equals with True.
                m_DataQuery.AddCriteria("Tax6_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Tax6_TX_IN_List(ByVal values As Generic.List(Of String))
        ' A Nothing list throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are set on this criterion.
            Dim cr As DataQueryCriteria = DataQuery.NewQueryCriteria
            cr.colname = "Tax6_TX"
            cr.op = DataqueryOps.InQuery
            ' The list is assigned as given, blanks and repeats included.
            cr.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Tax6_TX_IsNull()
        m_DataQuery.AddCriteria("Tax6_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull always adds a criterion, including when one is already present.
    ''' </summary>
    Public Sub SetWhere_Tax6_TX_IsNotNull()
        m_DataQuery.AddCriteria("Tax6_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


End Class
