' Narrows a query over item-locator rows by adding filter criteria for the image URL, the parent
' item ID and several columns whose names end in _YN, all on a query object held by
' BaseQueryHelper. Every column follows one pattern: setters with a fixed operator, a dispatcher
' that maps a short option code to an operator, an IN-list setter, and null and not-null setters.
' Text setters return early on Nothing or blank input, so a caller can pass an empty search field
' and the query is not changed. The methods share no state except the base class's m_DataQuery and
' DataQuery, and none relies on another being called first.
Imports GalriVik
Partial Public Class V_ItemLocatorQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Maps QueryOption to an operator: "C" is Contains, "E" or empty is _Equals, "SW" is
    ''' StartsWith, "EW" is EndsWith and "ENC" is _Equals; every branch except "E" also passes True
    ''' as the last AddCriteria argument. Visual Basic string comparison treats Nothing as equal to
    ''' String.Empty, so a Nothing option takes the "E" branch. An unlisted code such as "X" matches
    ''' no branch and adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        ' The Trim result is used only for this test. "   " returns here, but " Y" passes and
        ' reaches AddCriteria with its leading space, because value itself is never trimmed.
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Count is read before any other check, so values must not be Nothing. An empty list skips the
    ''' block and leaves the query as it was.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As Generic.List(Of String))

        If values.Count() > 0 Then
            ' The criteria object comes from DataQuery.NewQueryCriteria, not from
            ' m_DataQuery.AddCriteria. It is given the column name, the InQuery operator and the
            ' caller's list as StaticInValues, and every IN-list setter in this class uses this
            ' same sequence.
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Image_Url_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Null tests need no input, so this setter and the IsNotNull setter have no guard.
    ''' String.Empty is passed as the value argument, and the "String" type tag matches the column's
    ''' other setters.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Makes the same call as the "E" branch of SetWhere_Tax_YN, without the trailing True, so both
    ''' entry points give the same criterion for the same value.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)


    End Sub


    ''' <summary>
    ''' The fixed-operator setters that follow match the dispatcher's "C", "SW", "EW" and "ENC"
    ''' branches one for one, and each passes True as the final argument. A caller that already
    ''' knows the operator can use them without an option code.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Tax_YN_Equals only by the True passed as the last argument; both use
    ''' the _Equals operator.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Example: ("Y", "SW") adds a StartsWith criterion on Tax_YN with True, and ("Y", Nothing)
    ''' adds _Equals without it. (Nothing, "C") returns at the guard before the option is read.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A list {"Y", "N"} becomes one InQuery criterion on Tax_YN that holds both values. Unlike the
    ''' text setters, this method does not check the items for Nothing or blanks before assigning
    ''' them.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As Generic.List(Of String))

        If values.Count() > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Tax_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Has no input and no condition, so every call reaches AddCriteria, with "String" as the
    ''' declared type of Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Fract_YN setters repeat the Tax_YN setters with only the column name changed. A change
    ''' to the operator mapping must therefore be made in each column's block separately.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)


    End Sub


    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Example: ("N", "ENC") adds _Equals with True, and ("N", "E") adds _Equals without it. Both
    ''' use the same operator and differ only in that flag.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' If values is Nothing, the call throws at Count before any criterion is built. A list with
    ''' one element still gives an InQuery criterion, not an equality test.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As Generic.List(Of String))

        If values.Count() > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Fract_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' SetWhere_Fract_YN("", "E") adds nothing because of the blank guard, so among these setters
    ''' only IsNull produces a criterion for rows where Fract_YN has no value.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    'Prompt_For_Price_YN
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        ' Blank input is ignored, not turned into an equality test on an empty string. A caller
        ' that wants rows with no Prompt_For_Price_YN value must use the IsNull setter.
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)


    End Sub


    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' The guard runs before the option is read. A blank value therefore returns without calling
    ''' AddCriteria, whether the option code is valid or not.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The column name set here must match the literal used by the other Prompt_For_Price_YN
    ''' setters, because each method carries its own copy of that string.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As Generic.List(Of String))

        If values.Count() > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Prompt_For_Price_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IsNull and IsNotNull differ only in the operator. Neither checks which criteria are already
    ''' on the query before adding its own.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    'POS_Discountable_YN
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        ' Given the same value, such as "Y", this setter and
        ' SetWhere_POS_Discountable_YN_EqualsNoCase both add an _Equals criterion; they differ
        ' only in the True flag, which this one leaves out.
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If

        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)


    End Sub


    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Each branch makes one full AddCriteria call with the literal column name. The If chain stops
    ''' at the first code that matches, so a call adds at most one criterion.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The list is assigned exactly as given. A list such as {"Y", "Y"} keeps its repeated item,
    ''' because nothing here removes duplicates.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As Generic.List(Of String))

        If values.Count() > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "POS_Discountable_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Uses the same column name and "String" tag as the text setters above, with no guard, because
    ''' no value is compared.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    'Variable_Weight_YN
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        ' Nothing here limits the value to particular letters. Any non-blank string, such as
        ' "Yes", is passed to AddCriteria unchanged with the _Equals operator.
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If

        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)


    End Sub


    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Option codes must match exactly. With the default string comparison, "c" is not "C", so a
    ''' lower-case code matches no branch and the call adds nothing.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Like the other IN-list setters, this one reads Count directly, so a Nothing argument fails
    ''' here and does not return quietly the way a blank text value does.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As Generic.List(Of String))

        If values.Count() > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Variable_Weight_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Adds a criterion on each call, with no argument to check.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    'Food_Stamps_YN
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        ' Follows the same guard-then-add shape as the other _YN Equals setters. Only a value that
        ' is not Nothing and not all whitespace reaches AddCriteria.
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)


    End Sub


    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' Example: ("Y", "EW") adds EndsWith with True on Food_Stamps_YN, and ("Y", "") adds _Equals
    ''' without the flag, the same as SetWhere_Food_Stamps_YN_Equals("Y").
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty list and a Nothing list behave differently: the empty list adds nothing, and
    ''' Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As Generic.List(Of String))

        If values.Count() > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Food_Stamps_YN"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' These two setters complete the Food_Stamps_YN block and differ only in the IsNull or
    ''' IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    'Parent_Item_ID
    Public Sub SetWhere_Parent_Item_ID_Equals(ByVal value As String)
        ' The one-line If returns on Nothing or blank text before IsNumeric runs, so IsNumeric and
        ' CDbl only receive non-blank text.
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        ' Zero is treated as no filter: "0" and "0.00" pass IsNumeric, but CDbl gives 0, so
        ' nothing is added. "12" becomes CDec 12 and an _Equals criterion typed "Decimal". Text
        ' that is not numeric, such as "abc", is skipped without an error.
        If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Parent_Item_ID_GreaterThan(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then Return
        ' Unlike the Equals setter, this one does not exclude zero and does not convert the value.
        ' "0" adds a GreaterThan criterion that carries the text "0" tagged "Decimal", and "abc"
        ' adds nothing.
        If IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The list items stay strings even though the other Parent_Item_ID setters tag the column
    ''' "Decimal", and no IsNumeric check is applied to them.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IN_List(ByVal values As Generic.List(Of String))

        If values.Count() > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            crit.colname = "Parent_Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' The null setters for Parent_Item_ID pass "Decimal" as the type, matching the Equals and
    ''' GreaterThan setters, with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Parent_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Parent_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    'Rain_Check_YN
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
        ' The guard makes the Rain_Check_YN Equals setter do nothing for blank input, in the same
        ' way as the other _YN columns.
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)


    End Sub


    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
    End Sub
    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub
    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub
    ''' <summary>
    ''' This is the only Rain_Check_YN fixed-operator setter that carries True together with
    ''' _Equals; it matches the dispatcher's "ENC" code.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
    End Sub
    ''' <summary>
    ''' This dispatcher follows the same branch order as the other columns. The value guard runs
    ''' first, then the option code picks one of five AddCriteria calls, or none.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(ByVal value As String, ByVal QueryOption As String)
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Return
        End If
        ' "C" comes first in the chain, but the codes do not overlap, so the order of the branches
        ' after it only matters for the empty string, which "E" takes.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            ' Reached only by the exact code "ENC", because an empty option has already matched
            ' the "E" branch above.
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

End Class
