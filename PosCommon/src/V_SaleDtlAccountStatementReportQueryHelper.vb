Option Strict On


Imports GalriVik


''' <summary>
''' Builds the account statement report's filter by adding criteria to the query held by the
''' base class, with one region per report column. Methods here only add criteria and never
''' clear them, so each call narrows what earlier calls set up. Blank or unparsable input adds
''' nothing and raises no error; only the IN_List methods throw, and only when given Nothing.
''' </summary>
Public Class V_SaleDtlAccountStatementReportQueryHelper
    Inherits BaseQueryHelper

    'DO NOT ALTER OR REMOVE COMMENTS BELOW THIS LINE
#Region "Auto-generated where methods for query helper class - do NOT modify"

#Region "Sale_Dtl_ID numeric where methods"
    ''' <summary>
    ''' Zero means "no filter" here. "0", "0.00" and "-0" all pass IsNumeric but fail the
    ''' &lt;&gt; 0 test, so this method cannot select rows where the column is zero. Negative
    ''' values are accepted. Example: "12.50" is stored as the Decimal 12.5, while "0.00" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        ' AndAlso evaluates left to right and stops at the first False. The Nothing test
        ' protects Trim, and IsNumeric protects the Double conversion, so text such as "abc"
        ' is skipped instead of throwing.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' The Decimal value reaches AddCriteria instead of the caller's text, so spaces that
            ' IsNumeric tolerates are gone by this point: " 42 " passes every check above and is
            ' converted to 42 here, while the GreaterThan method below would hand on " 42 " with
            ' its spaces.
            m_DataQuery.AddCriteria("Sale_Dtl_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this accepts zero and hands the text on as given, without converting it
    ''' to Decimal. IsNumeric is the only check. Example: "0" adds a GreaterThan criterion
    ''' against "0".
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        ' The Nothing and blank checks come before IsNumeric, so IsNumeric only ever sees real
        ' text. Text such as "12a" fails it, and the method returns without touching the query or
        ' throwing.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The criterion is tagged "Decimal" but holds the raw String, so any conversion of the
            ' text happens later, in the query object. "7" and "7.0" reach it as two different
            ' strings even though they name the same number.
            m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read without a check and Nothing throws
    ''' NullReferenceException. An empty list adds nothing. The entries themselves are not
    ''' tested here.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is the only test made on the list. A list holding a single blank entry, {""}, has
        ' Count 1, so it still produces an InQuery criterion with that blank entry in it.
        If values.Count > 0 Then
            ' This builds the criterion by setting properties on a new criterion from
            ' MyBase.DataQuery, not through AddCriteria.
            With MyBase.DataQuery.NewQueryCriteria
                ' The column name is a string literal and is not checked against anything here. It
                ' is the only link between this criterion and the Sale_Dtl_ID column, so a change
                ' to the column name has to be made here as well.
                .colname = "Sale_Dtl_ID"
                .op = GalriVik.DataqueryOps.InQuery
                ' The caller's list is assigned as it stands. Its entries are neither trimmed nor
                ' converted to Decimal, so "5" and " 5" stay separate entries, unlike in Equals,
                ' where both would become the Decimal 5.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes no input, so every call adds the criterion unconditionally.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        ' The empty string only fills AddCriteria's value parameter, and nothing from the caller
        ' reaches this criterion. Methods here never remove criteria, so two calls leave two
        ' identical IsNull criteria in the query.
        m_DataQuery.AddCriteria("Sale_Dtl_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Takes no input, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
        ' Nothing here stops IsNull and IsNotNull from being called for the same column. Since
        ' criteria are only ever added, both then remain in the query together.
        m_DataQuery.AddCriteria("Sale_Dtl_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Sale_ID numeric where methods"
    ''' <summary>
    ''' Zero and blank add nothing, and negative values pass. Other numeric text is stored as
    ''' Decimal, so "42" becomes 42.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' The checks run in the same short-circuit order as SetWhere_Sale_Dtl_ID_Equals. Trim is
        ' never reached for Nothing, and the Double conversion is never reached for text that
        ' IsNumeric rejects.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' Worked cases: "-3" converts to the Double -3, passes the nonzero test and is stored
            ' as the Decimal -3. "0.0" converts to the Double 0, fails the test, and so never
            ' reaches this line.
            m_DataQuery.AddCriteria("Sale_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the text goes on unconverted.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        ' The check list stops at IsNumeric, with no nonzero test, so "0" and "-0" both reach the
        ' AddCriteria call below.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The text is passed through untouched, so "42" and "0042" become two different
            ' criterion values even though they convert to the same number.
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws NullReferenceException at Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list returns before NewQueryCriteria is reached, so no criterion object is
        ' created at all. Nothing fails right here, on Count, before any criterion exists.
        If values.Count > 0 Then
            ' This reaches NewQueryCriteria through MyBase.DataQuery, while the other methods in
            ' this region call m_DataQuery. The With block evaluates NewQueryCriteria once, and
            ' the three assignments below all go to that one new criterion.
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Sale_ID"
                .op = GalriVik.DataqueryOps.InQuery
                ' The column is numeric, but entries go in as strings with no IsNumeric check. A
                ' list such as {"1", "x"} is therefore passed on whole.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' There is no parameter and no guard, so every call adds exactly one IsNull criterion for
    ''' Sale_ID.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        ' "" stands in for the value parameter, which IsNull does not take from the caller. The
        ' "Decimal" tag keeps this call's shape the same as the other Sale_ID calls.
        m_DataQuery.AddCriteria("Sale_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_ID_IsNotNull()
        ' As with every IsNotNull method here, the criterion is added unconditionally. Calling it
        ' twice adds it twice.
        m_DataQuery.AddCriteria("Sale_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Item_ID numeric where methods"
    ''' <summary>
    ''' The &lt;&gt; 0 test means "0" never filters by this column. Any nonzero numeric text is
    ''' converted to Decimal before it is stored.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Each AndAlso step guards the next. Nothing stops before Trim, "   " stops before
        ' IsNumeric, and "abc" stops before the Double conversion that would otherwise throw.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' The Decimal conversion happens only after the Double test has passed. For "0.1" the
            ' Double 0.1 is nonzero, so the text is converted again and stored as the exact
            ' Decimal 0.1.
            m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike SetWhere_Item_ID_Equals, this passes zero through, and it passes the string
    ''' rather than a Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' With no zero test, this guard lets "0" through. A call with "0" therefore changes the
        ' query, whereas the same call to Equals would leave it as it was.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The raw text goes on with the "Decimal" tag. If it had leading or trailing spaces
            ' that IsNumeric accepted, those spaces are still in the criterion value.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. A list with no entries leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist before this line runs. No criterion is built for an empty list, so
        ' the query stays as earlier calls left it.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Item_ID"
                .op = GalriVik.DataqueryOps.InQuery
                ' Entries are not filtered, so a list with repeated entries such as {"3", "3"} is
                ' passed on with both copies.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Item_ID_IsNull()
        ' Every call adds this criterion, whatever other Item_ID criteria already exist. No
        ' earlier criterion on the column is replaced.
        m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        ' The empty value and the "Decimal" tag are fixed, so this call does not depend on any
        ' state in this class.
        m_DataQuery.AddCriteria("Item_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Sku_TX string where methods"
    ''' <summary>
    ''' Text that is only whitespace counts as blank and adds nothing. Any other text is passed
    ''' untrimmed, so " ABC " keeps its spaces in the criterion.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
        ' Trim here is used only to test for blankness, and the trimmed copy is thrown away. A tab
        ' or line break alone counts as blank, because String.Trim removes them.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' No trailing argument is passed here. That is the only difference between this call
            ' and SetWhere_Sku_TX_EqualsNoCase's.
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass the trailing True argument. Plain Equals does
    ''' not.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)
        ' Uses the same blank test as Equals, so "" and "  " add nothing here either. Any text
        ' with at least one non-space character passes.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The value goes on exactly as given. With " AB" the leading space is part of the
            ' criterion value, so it is also part of whatever the Contains match looks for.
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Takes the same single argument as the other Sku_TX methods and adds at most one criterion.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)
        ' The blank test is the only validation. Text of any length or content that is not all
        ' whitespace passes.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            ' The operator is DataqueryOps.Startswith, spelled with a lower-case "w", and the
            ' trailing True is passed as in Contains.
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' A blank or Nothing value returns without adding a criterion, as in the other string methods.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            ' The text is not trimmed first, so a trailing space in "AB " stays part of the value
            ' given to EndsWith.
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Sku_TX_Equals except for the trailing True argument to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
        ' Uses the same guard as Equals, so the only change in behaviour comes from the extra
        ' argument below.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            ' This is the exact call the "ENC" branch of SetWhere_Sku_TX makes, so choosing "ENC"
            ' there gives the same criterion as calling this method.
            m_DataQuery.AddCriteria("Sku_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the match from a short option code. "C" is contains, "E" is equals, "SW" is
    ''' starts with, "EW" is ends with, and "ENC" is equals with the trailing True flag. The "E"
    ''' test runs first, so an empty option always means plain Equals. VB string equality treats
    ''' Nothing as "", so a Nothing option also lands on Equals. Any other code adds no
    ''' criterion and raises no error.
    ''' </summary>
    Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)
        ' Checks the value before the option, so a blank value adds nothing whatever the
        ' option code is.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are compared to whole strings, so "S", "SWX" and "c" match no branch. Since
            ' nothing else runs after the last ElseIf, such a code leaves the query unchanged.
            If QueryOption = "C" Then
                ' Same call as SetWhere_Sku_TX_Contains, including the trailing True.
                m_DataQuery.AddCriteria("Sku_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch adds plain Equals with no trailing argument, matching
                ' SetWhere_Sku_TX_Equals. Both "E" and an empty option land here.
                m_DataQuery.AddCriteria("Sku_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' "SW" gives the same criterion as SetWhere_Sku_TX_StartsWith.
                m_DataQuery.AddCriteria("Sku_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                ' "EW" gives the same criterion as SetWhere_Sku_TX_EndsWith.
                m_DataQuery.AddCriteria("Sku_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" reaches this branch and adds Equals with the trailing True, the same call
                ' as SetWhere_Sku_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Sku_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read unguarded. An empty list adds nothing.
    ''' Entries are not trimmed or checked for blanks, unlike in the single-value methods.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list itself must exist, but its contents are not examined. {"", " "} has Count 2 and
        ' produces a criterion holding those two blank entries.
        If values.Count > 0 Then
            ' The criterion is built on MyBase.DataQuery by setting properties, not through
            ' AddCriteria. The With block keeps all three assignments on the single object that
            ' NewQueryCriteria returns.
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Sku_TX"
                .op = GalriVik.DataqueryOps.InQuery
                ' The list is used as the set of IN values for Sku_TX. The values are the caller's
                ' strings, with no blank filter and no trimming.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes no input, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Sku_TX_IsNull()
        ' Adds the IsNull criterion with a "String" tag, matching the tag used by the other Sku_TX
        ' calls.
        m_DataQuery.AddCriteria("Sku_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sku_TX_IsNotNull()
        ' Adds the criterion on every call, so a caller that runs this once per report filter adds
        ' it once for each run.
        m_DataQuery.AddCriteria("Sku_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Name_TX string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is kept exactly as passed, including outer
    ''' spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Same blank test as the Sku_TX methods. Nothing and whitespace-only text return early,
        ' and the Trim result is not kept.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The caller's text reaches the criterion unchanged. For " Smith " the outer spaces
            ' are part of the value compared with Name_TX.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' A blank value adds nothing. Otherwise this adds a single Contains criterion with the
    ''' trailing True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' As in every Contains method here, the trailing True follows the operator, and the
            ' text is not trimmed beforehand.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses LikeLeadingEdge with the trailing True flag. The value is not trimmed first.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        ' The blank test guards the AddCriteria call below, and no other check is made on the
        ' text.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            ' The operator passed is DataqueryOps.Startswith, with the trailing True, as in
            ' SetWhere_Sku_TX_StartsWith.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' A blank or Nothing value adds nothing. Otherwise this adds one EndsWith criterion on
    ''' Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            ' The untrimmed text is passed, so "son " would keep its trailing space as part of the
            ' EndsWith value.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        ' The same guard as the other Name_TX methods keeps blanks out before the criterion is
        ' added.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            ' This is the same criterion that the "ENC" code adds in SetWhere_Name_TX.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Sku_TX. An empty or Nothing option means plain
    ''' Equals, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value is validated first, so with a blank value no option code, valid or not, adds
        ' anything.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Branches are tested top to bottom, and the first match adds exactly one criterion.
            ' No code can add more than one.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' "E" and an empty option share this plain Equals branch. A Nothing option also
                ' lands here, because VB string equality treats Nothing as "".
                m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached for "ENC", which adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list has to be created by the caller, even if it is empty. Nothing throws here, on
        ' Count.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                ' The caller's list is handed over as the IN values, untrimmed and unchecked.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Name_TX_IsNull()
        ' The value slot gets "", and the tag is "String" to match the column's other calls.
        m_DataQuery.AddCriteria("Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        ' Each call adds a new IsNotNull criterion, whether or not one is already present.
        m_DataQuery.AddCriteria("Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Qty_Sold_NR numeric where methods"
    ''' <summary>
    ''' A quantity of zero cannot be filtered through Equals, because "0" fails the &lt;&gt; 0
    ''' test. Negative quantities such as "-1" pass and are stored as Decimal -1.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
        ' As in the other numeric Equals methods, the Double conversion runs only after IsNumeric
        ' has accepted the text, so it cannot throw on text like "ten".
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' A quantity such as "2.5" is stored as the Decimal 2.5. Fractions are not rounded or
            ' rejected here.
            m_DataQuery.AddCriteria("Qty_Sold_NR", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes here, so "0" adds a GreaterThan criterion. The text is not converted.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
        ' Without the nonzero test, "0" and negative text such as "-2" both add a GreaterThan
        ' criterion.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The string goes on with the "Decimal" tag. The same number written two ways, "5" and
            ' "5.00", gives two different criterion values.
            m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. Entries are passed on without a numeric check.
    ''' </summary>
    Public Sub SetWhere_Qty_Sold_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list leaves the query unchanged, and Nothing throws at Count before anything is
        ' built.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Qty_Sold_NR"
                .op = GalriVik.DataqueryOps.InQuery
                ' Entries such as "1.5" or "abc" are passed as given, because this method performs
                ' no numeric test.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        ' There is no input and no guard, so every call adds this criterion.
        m_DataQuery.AddCriteria("Qty_Sold_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
        ' Adds IsNotNull for Qty_Sold_NR on every call, with "" as the value.
        m_DataQuery.AddCriteria("Qty_Sold_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Unit_Price_NR numeric where methods"
    ''' <summary>
    ''' "4.99" is stored as the Decimal 4.99, while "0" or "0.00" adds nothing. Parsing follows
    ''' the current culture's decimal separator.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
        ' The blank test runs before IsNumeric, so "" and "  " never reach the culture-dependent
        ' numeric check.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' The Decimal conversion also follows the current culture. Text that IsNumeric accepts
            ' under one locale's separators is converted under that same locale.
            m_DataQuery.AddCriteria("Unit_Price_NR", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, unlike Equals, and passes the text unconverted.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
        ' This guard has no nonzero test, so "0.00" passes. Equals would skip the same text.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The price text is passed as typed. Trailing zeros such as "4.90" are kept in the
            ' string rather than normalized.
            m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' No criterion is created for an empty list. The caller must supply a list object, even an
        ' empty one.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Unit_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                ' The values go on as strings, even though this is a numeric column.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Unit_Price_NR_IsNull()
        ' The IsNull criterion is added unconditionally, with a "Decimal" tag.
        m_DataQuery.AddCriteria("Unit_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Price_NR_IsNotNull()
        ' Calling this adds one IsNotNull criterion per call.
        m_DataQuery.AddCriteria("Unit_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Tax_YN string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        ' Only Nothing, empty and whitespace-only values are rejected. Any other text, of any
        ' length, passes.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is compared as a string with no case argument. For case-insensitive
            ' matching, EqualsNoCase or the "ENC" option passes the trailing True.
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Takes the same single value as Equals, and the same blank rule applies.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds at most one Startswith criterion, with the trailing True, for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' A blank value adds nothing. Other text is passed to EndsWith untrimmed.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Tax_YN_Equals apart from the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        ' The guard matches the other Tax_YN methods, so a blank value adds nothing here too.
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals, and an unknown code
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value check runs first, and the option is read only when the value is usable.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' The option string is compared as it arrives, with no trimming, so "C " with a
            ' trailing space matches no branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' This branch is taken for "ENC" and adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Tax_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list object is required, and Count is read before anything else.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Tax_YN"
                .op = GalriVik.DataqueryOps.InQuery
                ' The caller's entries become the IN values for Tax_YN without any change.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Tax_YN_IsNull()
        ' The "String" tag and the empty value are fixed, so the call does not depend on any
        ' input.
        m_DataQuery.AddCriteria("Tax_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_YN_IsNotNull()
        ' Every call adds another IsNotNull criterion for Tax_YN.
        m_DataQuery.AddCriteria("Tax_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Percent_NR numeric where methods"
    ''' <summary>
    ''' "7.5" is stored as the Decimal 7.5. A zero percentage cannot be selected here, because
    ''' "0" fails the &lt;&gt; 0 test.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_Equals(ByVal value As String)
        ' The checks are ordered so that each one protects the next: Nothing before Trim, blank
        ' before IsNumeric, and IsNumeric before the Double conversion.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' A negative percentage such as "-2.5" passes the nonzero test and is stored as the
            ' Decimal -2.5.
            m_DataQuery.AddCriteria("Percent_NR", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted, and the text is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_GreaterThan(ByVal value As String)
        ' Because there is no zero test, "0" adds a GreaterThan criterion. A negative value would
        ' pass too.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The text is handed over unconverted with a "Decimal" tag. For "7.50" the criterion
            ' holds the string "7.50".
            m_DataQuery.AddCriteria("Percent_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Percent_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list returns at once. A Nothing list throws at Count.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Percent_NR"
                .op = GalriVik.DataqueryOps.InQuery
                ' Entries are passed as strings, with no numeric test and no trimming.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Percent_NR_IsNull()
        ' Adds IsNull for Percent_NR each time it is called.
        m_DataQuery.AddCriteria("Percent_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Percent_NR_IsNotNull()
        ' Adds IsNotNull for Percent_NR each time it is called.
        m_DataQuery.AddCriteria("Percent_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Scan_TX string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Equals(ByVal value As String)
        ' Whitespace-only input, including a tab or line break, returns before any criterion is
        ' added.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The text is passed with no trimming and no trailing argument, so " 123" and "123"
            ' give different criterion values.
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard as Equals, then adds one Contains criterion with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' The blank test is the only check on the value.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' A blank value adds nothing. Other text becomes one EndsWith criterion with the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds Equals with the trailing True, the same criterion as the "ENC" branch of
    ''' SetWhere_Scan_TX.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            ' This differs from SetWhere_Scan_TX_Equals's call only by the final True.
            m_DataQuery.AddCriteria("Scan_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Sku_TX, and the value is checked before the
    ''' option.
    ''' </summary>
    Public Sub SetWhere_Scan_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank or Nothing value returns before any option code is compared.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Tested in order C, E or empty, SW, EW, ENC, and the first match wins. An unmatched
            ' code falls through and adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" lands here and adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Scan_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. Entries are not trimmed.
    ''' </summary>
    Public Sub SetWhere_Scan_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list is required to exist, and only its Count is tested.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Scan_TX"
                .op = GalriVik.DataqueryOps.InQuery
                ' The caller's entries are used as the IN values, with no blank filtering.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Scan_TX_IsNull()
        ' Adds the IsNull criterion with the "String" tag on every call.
        m_DataQuery.AddCriteria("Scan_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Scan_TX_IsNotNull()
        ' Adds the IsNotNull criterion with the "String" tag on every call.
        m_DataQuery.AddCriteria("Scan_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Ref_Sale_Dtl_CD string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        ' Nothing is checked before Trim, so a missing value returns quietly instead of throwing.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The text is passed as typed, with no trimming and no trailing argument.
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Uses the blank test, then adds one Contains criterion with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion for text that is not blank, and the text is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Produces the same criterion as the "ENC" option of SetWhere_Ref_Sale_Dtl_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals, and an unknown code
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
        ' The option is never examined when the value is blank, so a blank value with "C" adds
        ' nothing.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Branches are checked in order, and each adds exactly one criterion. A code that
            ' matches none of them leaves the query unchanged.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached for "ENC", which adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws here, on Count. An empty one leaves the query unchanged.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ref_Sale_Dtl_CD"
                .op = GalriVik.DataqueryOps.InQuery
                ' The entries are not trimmed or checked for blanks before they become the IN
                ' values.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        ' Every call adds this criterion, with "" as the value and a "String" tag.
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        ' Adds IsNotNull with no check, once per call.
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "ERRCRCT_YN string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed as given.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_Equals(ByVal value As String)
        ' The blank test rejects Nothing, "" and whitespace. Any other text passes unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True when the value is not blank.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True when the value is not blank.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True when the value is not blank.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_ERRCRCT_YN.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value is validated before the option, so a blank value makes the option irrelevant.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Option codes must match exactly. "e" is not "E", and an unmatched code adds no
            ' criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_ERRCRCT_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check, so the caller must pass a list.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "ERRCRCT_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_ERRCRCT_YN_IsNull()
        ' Adds IsNull with an empty value. This is the only way in this class to select rows where
        ' the column is null.
        m_DataQuery.AddCriteria("ERRCRCT_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ERRCRCT_YN_IsNotNull()
        ' Adds IsNotNull unconditionally, once per call.
        m_DataQuery.AddCriteria("ERRCRCT_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Calc_Qty_Sold numeric where methods"
    ''' <summary>
    ''' "0" adds nothing because of the &lt;&gt; 0 test. Negative values pass and are stored as
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_Equals(ByVal value As String)
        ' Same ordering as the other numeric Equals methods: the Double conversion is reached only
        ' after IsNumeric has accepted the text.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' Worked case: "3" passes the nonzero test and is converted to the Decimal 3, which is
            ' what AddCriteria receives.
            m_DataQuery.AddCriteria("Calc_Qty_Sold", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this accepts zero, and it passes the string unconverted.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_GreaterThan(ByVal value As String)
        ' No nonzero test here, so "0" produces a GreaterThan criterion.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The text is passed unconverted under a "Decimal" tag, so "3" and "3.0" differ as
            ' criterion values.
            m_DataQuery.AddCriteria("Calc_Qty_Sold", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Calc_Qty_Sold"
                .op = GalriVik.DataqueryOps.InQuery
                ' Entries are passed as strings with no numeric test.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes no input, so every call adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Calc_Qty_Sold_IsNull()
        m_DataQuery.AddCriteria("Calc_Qty_Sold", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Calc_Qty_Sold_IsNotNull()
        ' Adds IsNotNull for Calc_Qty_Sold on every call.
        m_DataQuery.AddCriteria("Calc_Qty_Sold", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Sale_Dtl_DT datetime where methods"

    ''' <summary>
    ''' Goes through AddCriteria and sets no TruncDate, which is where it differs from
    ''' SetWhere_Sale_Dtl_DT_DateTrunc. The text must pass IsDate under the current culture, or
    ''' nothing is added.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(ByVal value As String)
        ' IsDate is evaluated only after the blank test passes, so it never sees Nothing or
        ' whitespace-only text.
        If value IsNot Nothing AndAlso _
             Not String.IsNullOrEmpty(value.Trim) AndAlso _
             IsDate(value) Then
            ' The parsed DateTime is passed whole. Text that names only a day parses to midnight
            ' of that day, so without truncation the criterion carries a midnight time.
            m_DataQuery.AddCriteria("Sale_Dtl_DT", CType(value, DateTime), "DateTime", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form always truncates, because it forwards TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Callers that want an untruncated range must use the three-argument overload and pass
        ' False.
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Everything depends on the start value. A blank or Nothing start adds nothing, even when
    ''' EndValue holds a valid date. When both values parse, the criterion is a range. When only
    ''' the start parses, the criterion becomes an equality on the start date, so a bad or
    ''' missing end narrows the filter to one day instead of leaving the range open. An
    ''' unparsable start adds nothing. TruncDateField is passed through in both branches.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The Nothing test comes before Trim, so a missing start is skipped instead of
        ' throwing.
        If StartValue IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so EndValue may be Nothing and then falls to the
            ' start-only branch. IsDate and the DateTime conversion both use the current
            ' culture, so the same text can parse to a different date, or fail to parse, on
            ' another locale.
            If IsDate(StartValue) AndAlso _
               IsDate(EndValue) Then
                ' The Between criterion is built by setting properties on a new criterion from
                ' m_DataQuery rather than through AddCriteria. The With block applies every
                ' assignment to that one object.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_Dtl_DT"
                    ' The start is converted again here, after IsDate approved it. Both steps use
                    ' the current culture, so they read the text the same way.
                    .value = CType(StartValue, DateTime)
                    ' The end is stored as given. An end earlier than the start is not swapped or
                    ' rejected here.
                    .Endvalue = CType(EndValue, DateTime)
                    .op = GalriVik.DataqueryOps.Between
                    ' TruncDateField comes from the caller. The two-argument overload always
                    ' supplies True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' IsDate(StartValue) is evaluated again here, because this branch runs only when
                ' the combined test above failed, either on the start or on the end.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Sale_Dtl_DT"
                    .value = CType(StartValue, DateTime)
                    ' With no usable end, the start alone becomes an equality criterion, so only
                    ' that day's rows can match when truncation is on.
                    .op = GalriVik.DataqueryOps._Equals
                    ' Truncation follows the same flag as the Between branch, so both outcomes of
                    ' one call truncate or neither does.
                    .TruncDate = TruncDateField
                    ' The type tag is set explicitly in this branch. The Between branch above does
                    ' not set one.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the same criterion as the start-only branch of the range method, but with TruncDate
    ''' fixed to True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(ByVal value As String)
        ' All three checks must pass, and unparsable text such as "soon" adds nothing.
        If value IsNot Nothing AndAlso _
             Not String.IsNullOrEmpty(value.Trim) AndAlso _
             IsDate(value) Then
            ' Built the same way as the range method's start-only branch, on a new criterion from
            ' m_DataQuery.
            With m_DataQuery.NewQueryCriteria
                .colname = "Sale_Dtl_DT"
                ' The parsed value keeps any time the text held. Whether that time matters is left
                ' to TruncDate, which is set below.
                .value = CType(value, DateTime)
                .op = GalriVik.DataqueryOps._Equals
                ' TruncDate is always True here. This is what separates this method from
                ' SetWhere_Sale_Dtl_DT_Equals, which goes through AddCriteria.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Takes a DateTime, so there is no parse or blank check. An argument left unset arrives as
    ''' DateTime.MinValue and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime is passed through as it is, including any time part, with no truncation
        ' flag.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' An unset DateTime arrives as DateTime.MinValue and still adds the criterion.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(ByVal value As DateTime)
        ' Like GreaterThan, this takes a typed DateTime, so no culture-dependent parsing takes
        ' place in this method.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", Global.GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        ' Adds IsNull with "" and a "DateTime" tag. No date input is involved.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        ' Adds IsNotNull on every call, with no input.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "POS_Sale_Dtl_ID numeric where methods"
    ''' <summary>
    ''' Zero and blank add nothing. Other numeric text is stored as Decimal.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        ' Short-circuit order keeps Trim, IsNumeric and the Double conversion from running on
        ' input that an earlier step has already rejected.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' Nonzero numeric text is converted to Decimal here. For example, "15" reaches
            ' AddCriteria as the Decimal 15.
            m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes here, and the text is not converted.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, there is no nonzero test, so "0" adds a criterion.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The text goes through unconverted, tagged "Decimal".
            m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must not be Nothing. An empty list returns without building a criterion.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "POS_Sale_Dtl_ID"
                .op = GalriVik.DataqueryOps.InQuery
                ' Entries are not checked for being numeric before they become the IN values.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNull()
        ' Adds the IsNull criterion once per call.
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNotNull()
        ' Adds the IsNotNull criterion once per call.
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Old_Price_NR numeric where methods"
    ''' <summary>
    ''' "0" cannot select a zero price through Equals. Nonzero text such as "3.25" is stored as
    ''' the Decimal 3.25.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_Equals(ByVal value As String)
        ' IsNumeric guards the Double conversion, so text such as "n/a" returns without an
        ' exception.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "3.25" converts to the Double 3.25 for the test and to the Decimal 3.25 here. The
            ' Decimal is what the criterion holds.
            m_DataQuery.AddCriteria("Old_Price_NR", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, and passes the text as given.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_GreaterThan(ByVal value As String)
        ' "0" passes this guard because no nonzero test is made.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' Passes the string as typed, with a "Decimal" tag.
            m_DataQuery.AddCriteria("Old_Price_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Old_Price_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Nothing throws at Count. An empty list is skipped without creating a criterion.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Old_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Old_Price_NR_IsNull()
        ' Adds IsNull for Old_Price_NR with an empty placeholder value.
        m_DataQuery.AddCriteria("Old_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Old_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Old_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Parent_POS_Sale_Dtl_ID numeric where methods"
    ''' <summary>
    ''' The &lt;&gt; 0 test skips "0", so Equals cannot select rows where this column is zero.
    ''' Use IsNull for rows where it is empty.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        ' The nonzero test runs last, after IsNumeric has made the Double conversion possible.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' A nonzero parent id such as "8" is stored as the Decimal 8.
            m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, unlike in Equals.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        ' The guard stops at IsNumeric, so "0" passes into AddCriteria below.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The untouched text is passed under a "Decimal" tag.
            m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. Entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The caller must pass a list object. An empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Parent_POS_Sale_Dtl_ID"
                .op = GalriVik.DataqueryOps.InQuery
                ' The caller's entries become the IN values, with no numeric test.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNull()
        ' Adds IsNull for the column on every call, and this is how rows with no value in this
        ' column are selected.
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Return_ID numeric where methods"
    ''' <summary>
    ''' Zero and blank add nothing. Other numeric text is converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_Return_ID_Equals(ByVal value As String)
        ' Blank and non-numeric input return early, in the same short-circuit order as the other
        ' numeric Equals methods.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "-1" passes the nonzero test and is stored as the Decimal -1. "0" fails the test, so
            ' it never reaches this line.
            m_DataQuery.AddCriteria("Return_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes, and the text goes on unconverted.
    ''' </summary>
    Public Sub SetWhere_Return_ID_GreaterThan(ByVal value As String)
        ' Only blank and non-numeric text is rejected here. Zero and negatives pass.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The criterion holds the string, not a Decimal.
            m_DataQuery.AddCriteria("Return_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Return_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check, and an empty list leaves the query unchanged.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Return_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Return_ID_IsNull()
        ' Adds IsNull once per call, with no input.
        m_DataQuery.AddCriteria("Return_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Return_ID_IsNotNull()
        ' Adds IsNotNull once per call, with no input.
        m_DataQuery.AddCriteria("Return_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "POS_Discountable_YN string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        ' The blank test is the only check. Whitespace-only input adds nothing.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion, with the trailing True, for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion, with the trailing True, for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion, with the trailing True, for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Produces the same criterion as the "ENC" option of SetWhere_POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        ' With a blank value the method returns before any option code is compared.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Exactly one branch can run. A code outside C, E, SW, EW and ENC, other than empty,
            ' adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist. Its entries are passed on without checks.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "POS_Discountable_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        ' Adds IsNull with the "String" tag on every call.
        m_DataQuery.AddCriteria("POS_Discountable_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Food_Stamps_YN string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed as given.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        ' Nothing and whitespace-only values return without a criterion.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True when the text is not blank.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True when the text is not blank.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True when the text is not blank.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value check comes first, so the option is irrelevant when the value is blank.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are compared whole and as given, so an unmatched or padded code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list leaves the query unchanged, and Nothing throws at Count.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Food_Stamps_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        ' Adds IsNull once per call.
        m_DataQuery.AddCriteria("Food_Stamps_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Dept_ID numeric where methods"
    ''' <summary>
    ''' "0" adds nothing, so Equals cannot select a zero department. "12" is stored as Decimal
    ''' 12.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' Each AndAlso step keeps the next from running on bad input, so non-numeric text returns
        ' quietly.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' The department id is stored as a Decimal. For example, "12" arrives as 12.
            m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted, and the text is not converted.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        ' No nonzero test, so "0" adds a GreaterThan criterion.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The text goes on unconverted with a "Decimal" tag.
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. Entries are passed on without a numeric check.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Dept_ID"
                .op = GalriVik.DataqueryOps.InQuery
                ' The IN values are the caller's strings, exactly as given.
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Dept_ID_IsNull()
        ' Adds IsNull for Dept_ID unconditionally.
        m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Category_ID numeric where methods"
    ''' <summary>
    ''' Zero and blank add nothing. Other numeric text is stored as Decimal.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' Blank or non-numeric text returns before the Double conversion.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' Nonzero numeric text becomes a Decimal. For example, "4" arrives as 4.
            m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, and passes the string unconverted.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        ' Zero passes this guard because there is no nonzero test.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' Hands the raw text to AddCriteria with a "Decimal" tag.
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Nothing throws at Count. An empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Category_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Category_ID_IsNull()
        ' Adds IsNull for Category_ID on every call.
        m_DataQuery.AddCriteria("Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Sub_Category_ID numeric where methods"
    ''' <summary>
    ''' Zero and blank add nothing. Other numeric text is stored as Decimal.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        ' Short-circuit order protects Trim and the Double conversion from Nothing and non-numeric
        ' text.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "5" passes and is stored as the Decimal 5. "0" never gets this far.
            m_DataQuery.AddCriteria("Sub_Category_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, and passes the string unconverted.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        ' There is no nonzero test, so zero is accepted.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The text is passed unconverted under a "Decimal" tag.
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist, and an empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Sub_Category_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Sub_Category_ID_IsNull()
        ' Adds IsNull for Sub_Category_ID on every call.
        m_DataQuery.AddCriteria("Sub_Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Cost_NR numeric where methods"
    ''' <summary>
    ''' A zero cost cannot be selected here. "1.10" is stored as the Decimal 1.1.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        ' Non-numeric text such as "free" fails IsNumeric and adds nothing.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "1.10" converts to the Double 1.1 for the test and to the Decimal 1.1 for the
            ' criterion.
            m_DataQuery.AddCriteria("Cost_NR", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero passes here, and the text is not converted.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        ' There is no zero test here, so "0" adds a GreaterThan criterion.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The caller's text is kept as the criterion value.
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' An empty list adds nothing, and a Nothing list throws at Count.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Cost_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Cost_NR_IsNull()
        ' Adds IsNull for Cost_NR on every call.
        m_DataQuery.AddCriteria("Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Reg_Sell_Price_NR numeric where methods"
    ''' <summary>
    ''' "0" adds nothing. Nonzero numeric text, negatives included, is stored as Decimal.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_Equals(ByVal value As String)
        ' The guard order matches the other numeric Equals methods, and it rejects blank,
        ' non-numeric and zero input in that order.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "9.99" reaches AddCriteria as the Decimal 9.99.
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, unlike Equals.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_GreaterThan(ByVal value As String)
        ' "0" and negative text pass this guard.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The text is passed unconverted, tagged "Decimal".
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Sell_Price_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is the only check, and it requires a non-Nothing list.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Reg_Sell_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Reg_Sell_Price_NR_IsNull()
        ' Adds IsNull for Reg_Sell_Price_NR on every call.
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Sell_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "POS_Sale_NR string where methods"
    ''' <summary>
    ''' This column is typed "String" despite its suffix. No numeric check applies, and "0" is a
    ''' valid filter value here, unlike in the Decimal Equals methods.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        ' Only the blank test applies, so text such as "A-1" is as acceptable here as "1".
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The value is compared as a string, so "01" and "1" are different values here, with
            ' no numeric conversion between them.
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_POS_Sale_NR.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX, and text like "0" is a valid value here.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is compared.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' One branch at most runs, in the order C, E or empty, SW, EW, ENC.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist. Entries are passed as strings, unchecked.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "POS_Sale_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_POS_Sale_NR_IsNull()
        ' Adds IsNull with the "String" tag on every call.
        m_DataQuery.AddCriteria("POS_Sale_NR", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Dol_Sold_NR numeric where methods"
    ''' <summary>
    ''' Zero and blank add nothing. "-5" passes and is stored as Decimal -5.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_Equals(ByVal value As String)
        ' Non-numeric or blank input returns early, and the Double conversion runs only on text
        ' that IsNumeric accepted.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "-5" passes the nonzero test and reaches AddCriteria as the Decimal -5.
            m_DataQuery.AddCriteria("Dol_Sold_NR", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted, and the text is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(ByVal value As String)
        ' Zero and negative text pass, and only blank and non-numeric text is rejected.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The raw text is passed with a "Decimal" tag.
            m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. Entries are not checked.
    ''' </summary>
    Public Sub SetWhere_Dol_Sold_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must not be Nothing, and an empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Dol_Sold_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        ' Adds IsNull for Dol_Sold_NR on every call.
        m_DataQuery.AddCriteria("Dol_Sold_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Account_Tx string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed with its outer spaces.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Equals(ByVal value As String)
        ' Whitespace-only input returns without a criterion, and other text passes unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Account_Tx.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Tx(ByVal value As String, ByVal QueryOption As String)
        ' The option is read only after the value has passed the blank test.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' The codes are fixed strings. Any code other than C, E, SW, EW and ENC, and other
            ' than empty, falls through every branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Account_Tx", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Tx_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check, and an empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Account_Tx"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Account_Tx_IsNull()
        ' Adds IsNull for Account_Tx on every call.
        m_DataQuery.AddCriteria("Account_Tx", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Account_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Account_Tx", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Creat_BY string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Nothing and whitespace-only input return early.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any option comparison.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' The first matching code adds one criterion. An unmatched code adds none.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist, and an empty one leaves the query unchanged.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Creat_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_IsNull()
        ' Adds IsNull for Creat_BY on every call.
        m_DataQuery.AddCriteria("Creat_BY", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Creat_DT datetime where methods"

    ''' <summary>
    ''' Sets no TruncDate, unlike SetWhere_Creat_DT_DateTrunc. Text that fails IsDate under the
    ''' current culture adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' The blank test runs before IsDate, so IsDate never sees Nothing or whitespace-only text.
        If value IsNot Nothing AndAlso _
             Not String.IsNullOrEmpty(value.Trim) AndAlso _
             IsDate(value) Then
            ' The parsed DateTime goes to AddCriteria with no truncation flag, so any time part
            ' the text carried, midnight included, stays in the criterion.
            m_DataQuery.AddCriteria("Creat_DT", CType(value, DateTime), "DateTime", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always truncates. For an untruncated range, call the
        ' three-argument overload with False.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Follows the same rules as SetWhere_Sale_Dtl_DT_Range. A blank start adds nothing, and an
    ''' unparsable end collapses the filter to an equality on the start.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or blank start returns at once, and EndValue is not looked at.
        If StartValue IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both values must parse for a Between criterion. IsDate(EndValue) is False for
            ' Nothing or blank text, which sends control to the start-only branch.
            If IsDate(StartValue) AndAlso _
               IsDate(EndValue) Then
                ' The range is built on a new criterion from m_DataQuery, with each property set
                ' in the With block.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CType(StartValue, DateTime)
                    ' The end is stored as parsed. If it lies before the start, it is not
                    ' reordered here.
                    .Endvalue = CType(EndValue, DateTime)
                    .op = GalriVik.DataqueryOps.Between
                    ' TruncDateField is whatever the caller gave, and it is True when the
                    ' two-argument overload was used.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Runs only when the start parses and the end does not, so the criterion matches
                ' the start date alone.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CType(StartValue, DateTime)
                    ' An equality takes the place of the missing range end, so the filter narrows
                    ' to the start value rather than staying open-ended.
                    .op = GalriVik.DataqueryOps._Equals
                    ' Truncation follows the same flag as the range branch.
                    .TruncDate = TruncDateField
                    ' The type tag is set here. The Between branch above leaves it unset.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the same criterion as the start-only branch of the range method, with TruncDate
    ''' always True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' All three checks must pass before a criterion is built, and unparsable text adds
        ' nothing.
        If value IsNot Nothing AndAlso _
             Not String.IsNullOrEmpty(value.Trim) AndAlso _
             IsDate(value) Then
            ' Builds the criterion directly on a new object from m_DataQuery rather than through
            ' AddCriteria, as the range method's start-only branch does.
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CType(value, DateTime)
                .op = GalriVik.DataqueryOps._Equals
                ' Truncation is fixed on here. This is the difference from
                ' SetWhere_Creat_DT_Equals.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' No parse or blank check. An unset DateTime arrives as DateTime.MinValue and is still
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' The typed DateTime is passed with its time part and no truncation flag.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No parse or blank check. An unset DateTime arrives as DateTime.MinValue and is still
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' The value is used as given, with no parsing and no truncation.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", Global.GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' Adds IsNull with "" and the "DateTime" tag, with no input.
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' Adds IsNotNull on every call, with no input.
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Mod_BY string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed as given.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Whitespace-only input returns early, and other text passes unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before the option, so a blank value adds nothing whatever the code
        ' is.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are compared whole and in order, and the first match adds the only criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Mod_BY"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_IsNull()
        ' Adds IsNull for Mod_BY on every call.
        m_DataQuery.AddCriteria("Mod_BY", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Mod_DT datetime where methods"

    ''' <summary>
    ''' Sets no TruncDate, unlike SetWhere_Mod_DT_DateTrunc. Unparsable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' IsDate runs only after Nothing and blank input are ruled out.
        If value IsNot Nothing AndAlso _
             Not String.IsNullOrEmpty(value.Trim) AndAlso _
             IsDate(value) Then
            ' The full parsed DateTime is passed, and no truncation is requested.
            m_DataQuery.AddCriteria("Mod_DT", CType(value, DateTime), "DateTime", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Always truncates, because it forwards True. Use the three-argument form to pass False.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Follows the same rules as SetWhere_Sale_Dtl_DT_Range. The start decides whether anything
    ''' is added, and the end decides between a range and an equality.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Everything depends on the start. A missing start adds nothing, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both dates must parse for the Between branch. A blank, Nothing or unparsable end
            ' falls to the equality branch.
            If IsDate(StartValue) AndAlso _
               IsDate(EndValue) Then
                ' The Between criterion is set up by property assignments on one new criterion
                ' from m_DataQuery.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CType(StartValue, DateTime)
                    ' The end is used as parsed, with no check that it follows the start.
                    .Endvalue = CType(EndValue, DateTime)
                    .op = GalriVik.DataqueryOps.Between
                    ' Truncation follows the caller's flag.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Reached when the start parses but the end does not. The start alone becomes an
                ' equality.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CType(StartValue, DateTime)
                    ' An equality rather than an open range is what a failed end produces.
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    ' The "DateTime" tag is set only in this branch, not in the Between branch.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the start-only branch of the range method, with TruncDate fixed to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' The value must be non-blank and must pass IsDate, or nothing is added.
        If value IsNot Nothing AndAlso _
             Not String.IsNullOrEmpty(value.Trim) AndAlso _
             IsDate(value) Then
            ' Built the same way as the start-only branch of SetWhere_Mod_DT_Range.
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CType(value, DateTime)
                .op = GalriVik.DataqueryOps._Equals
                ' Always True here, unlike SetWhere_Mod_DT_Equals, which passes no truncation
                ' flag.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' Accepts any DateTime, including DateTime.MinValue from an unset argument.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' The DateTime is passed as it is, time included, with no parsing.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Accepts any DateTime, including DateTime.MinValue from an unset argument.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' No parse or blank check applies, because the parameter is already a DateTime.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", Global.GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        ' Adds IsNull with the "DateTime" tag on every call.
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        ' Adds IsNotNull on every call.
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Activ_YN string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Only blank and Nothing input is rejected.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' The option is irrelevant when the value is blank.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Exactly one branch can run. Codes outside the set add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist, and an empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Activ_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_IsNull()
        ' Adds IsNull for Activ_YN on every call.
        m_DataQuery.AddCriteria("Activ_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Store_ID numeric where methods"
    ''' <summary>
    ''' "0" adds nothing, so Equals cannot select store zero. "3" is stored as Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Blank, non-numeric and zero input return early, in that order.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "3" is converted to the Decimal 3 before it is stored.
            m_DataQuery.AddCriteria("Store_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the text is not converted.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' "0" passes this guard, because there is no nonzero test.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The text is passed unconverted under a "Decimal" tag.
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check, and an empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Store_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Store_ID_IsNull()
        ' Adds IsNull for Store_ID on every call.
        m_DataQuery.AddCriteria("Store_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Ext_Price_NR numeric where methods"
    ''' <summary>
    ''' Zero and blank add nothing. Nonzero numeric text is stored as Decimal.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
        ' IsNumeric guards the Double conversion, so text like "abc" adds nothing and raises no
        ' error.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "19.98" reaches AddCriteria as the Decimal 19.98.
            m_DataQuery.AddCriteria("Ext_Price_NR", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, and passes the string unconverted.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
        ' Zero and negatives pass, and only blank and non-numeric text is rejected.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' Passes the text as given, tagged "Decimal".
            m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. Entries are passed on without a numeric check.
    ''' </summary>
    Public Sub SetWhere_Ext_Price_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist. An empty one leaves the query unchanged.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ext_Price_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Ext_Price_NR_IsNull()
        ' Adds IsNull for Ext_Price_NR on every call.
        m_DataQuery.AddCriteria("Ext_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Ref_Price_CD string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed as given.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        ' Whitespace-only input returns early, and other text is passed unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Ref_Price_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is read.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' The first matching code adds one criterion, and an unknown code adds none.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Nothing throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Ref_Price_CD"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Ref_Price_CD_IsNull()
        ' Adds IsNull for Ref_Price_CD on every call.
        m_DataQuery.AddCriteria("Ref_Price_CD", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Price_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Trans_DT datetime where methods"

    ''' <summary>
    ''' Sets no TruncDate, unlike SetWhere_Trans_DT_DateTrunc. Text that fails IsDate adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        ' Nothing and blank text are ruled out before IsDate runs.
        If value IsNot Nothing AndAlso _
             Not String.IsNullOrEmpty(value.Trim) AndAlso _
             IsDate(value) Then
            ' The parsed DateTime is passed whole, with no truncation flag, so a text date with no
            ' time carries midnight.
            m_DataQuery.AddCriteria("Trans_DT", CType(value, DateTime), "DateTime", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Forwards with TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Forwards True, so this form always truncates.
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Follows the same rules as SetWhere_Sale_Dtl_DT_Range. A Nothing or unparsable end turns
    ''' the range into an equality on the start.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A missing or blank start returns at once, even when EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both values must pass IsDate for a range. Otherwise control moves on to test the
            ' start alone.
            If IsDate(StartValue) AndAlso _
               IsDate(EndValue) Then
                ' The range criterion is assembled by property assignments on one new criterion
                ' from m_DataQuery.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CType(StartValue, DateTime)
                    ' The end is stored as parsed, and no ordering against the start is enforced.
                    .Endvalue = CType(EndValue, DateTime)
                    .op = GalriVik.DataqueryOps.Between
                    ' The caller's flag decides truncation for the range.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Only the start parsed, so it becomes an equality criterion.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Trans_DT"
                    .value = CType(StartValue, DateTime)
                    .op = GalriVik.DataqueryOps._Equals
                    ' Truncation follows the same flag as the range branch.
                    .TruncDate = TruncDateField
                    ' The "DateTime" tag is set in this branch only.
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the start-only branch of the range method, with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        ' Blank or unparsable text adds nothing.
        If value IsNot Nothing AndAlso _
             Not String.IsNullOrEmpty(value.Trim) AndAlso _
             IsDate(value) Then
            ' Built like the start-only branch of SetWhere_Trans_DT_Range.
            With m_DataQuery.NewQueryCriteria
                .colname = "Trans_DT"
                .value = CType(value, DateTime)
                .op = GalriVik.DataqueryOps._Equals
                ' Fixed to True, unlike SetWhere_Trans_DT_Equals, which passes no truncation flag.
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub


    ''' <summary>
    ''' No check on the value. DateTime.MinValue from an unset argument still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As DateTime)
        ' The typed DateTime goes through unchanged, time part included.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", Global.GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' No check on the value. DateTime.MinValue from an unset argument still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As DateTime)
        ' The typed DateTime goes through unchanged, with no truncation.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", Global.GalriVik.DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNull()
        ' Adds IsNull with the "DateTime" tag on every call.
        m_DataQuery.AddCriteria("Trans_DT", "", "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNotNull()
        ' Adds IsNotNull on every call.
        m_DataQuery.AddCriteria("Trans_DT", "", "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Void_YN string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
        ' Whitespace-only input returns early, and other text is passed unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Void_YN.
    ''' </summary>
    Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked first, and a blank value ends the method.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' The codes are tried in order. An unmatched code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Void_YN", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must not be Nothing, and an empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Void_YN"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Void_YN_IsNull()
        ' Adds IsNull for Void_YN on every call.
        m_DataQuery.AddCriteria("Void_YN", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Void_YN_IsNotNull()
        m_DataQuery.AddCriteria("Void_YN", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "InvoiceNo_TX string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text keeps its outer spaces.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only values return early.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_InvoiceNo_TX.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before any option code is compared.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' One branch at most runs, and an unknown code leaves the query unchanged.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("InvoiceNo_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_InvoiceNo_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "InvoiceNo_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_InvoiceNo_TX_IsNull()
        ' Adds IsNull for InvoiceNo_TX on every call.
        m_DataQuery.AddCriteria("InvoiceNo_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_InvoiceNo_TX_IsNotNull()
        m_DataQuery.AddCriteria("InvoiceNo_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Cust_ID numeric where methods"
    ''' <summary>
    ''' "0" adds nothing, so Equals cannot select rows whose customer id is zero. Use IsNull for
    ''' rows with no customer.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' Blank, non-numeric and zero input return before any criterion is built.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "27" reaches AddCriteria as the Decimal 27.
            m_DataQuery.AddCriteria("Cust_ID", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, and the text is not converted.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        ' Zero and negative text pass, because there is no nonzero test.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The raw text is passed with a "Decimal" tag.
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. Entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist, and an empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Cust_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Cust_ID_IsNull()
        ' Adds IsNull for Cust_ID on every call.
        m_DataQuery.AddCriteria("Cust_ID", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Total_NR numeric where methods"
    ''' <summary>
    ''' A zero total cannot be selected through Equals. "25.00" is stored as Decimal 25.
    ''' </summary>
    Public Sub SetWhere_Total_NR_Equals(ByVal value As String)
        ' IsNumeric protects the Double conversion that the zero test relies on.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) AndAlso _
            CType(value, Double) <> 0 Then
            ' "25.00" passes as the nonzero Double 25 and is stored as a Decimal equal to 25.
            m_DataQuery.AddCriteria("Total_NR", CType(value, Decimal), "Decimal", Global.GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero, and passes the string as given.
    ''' </summary>
    Public Sub SetWhere_Total_NR_GreaterThan(ByVal value As String)
        ' "0" passes this guard, because there is no nonzero test.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) AndAlso _
            IsNumeric(value) Then
            ' The text is passed unconverted under a "Decimal" tag.
            m_DataQuery.AddCriteria("Total_NR", value, "Decimal", Global.GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Total_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Nothing throws at Count, and an empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Total_NR"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Total_NR_IsNull()
        ' Adds IsNull for Total_NR on every call.
        m_DataQuery.AddCriteria("Total_NR", "", "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Total_NR_IsNotNull()
        m_DataQuery.AddCriteria("Total_NR", "", "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "FullName string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        ' Whitespace-only input returns early, and other text is passed unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_FullName.
    ''' </summary>
    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("FullName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
        ' The value is validated before the option is looked at.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' First match wins, and an unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("FullName", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("FullName", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("FullName", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("FullName", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_FullName_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist. Its entries are passed without checks.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "FullName"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_FullName_IsNull()
        ' Adds IsNull for FullName on every call.
        m_DataQuery.AddCriteria("FullName", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria("FullName", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "First_Name_TX string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only input add nothing.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("First_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("First_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("First_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("First_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_First_Name_TX.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("First_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is compared.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are tried in order, and the first match adds the only criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("First_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_First_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check, and an empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "First_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_First_Name_TX_IsNull()
        ' Adds IsNull for First_Name_TX on every call.
        m_DataQuery.AddCriteria("First_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_First_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("First_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Last_Name_TX string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed as given.
    ''' </summary>
    Public Sub SetWhere_Last_Name_TX_Equals(ByVal value As String)
        ' Whitespace-only input returns early, and other text is passed unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Last_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Last_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Last_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Last_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Last_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Last_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Last_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Last_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Last_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Last_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value check comes first, so the option does not matter when the value is blank.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Exactly one branch can run, and codes outside the set add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Last_Name_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Last_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must not be Nothing, and an empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Last_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Last_Name_TX_IsNull()
        ' Adds IsNull for Last_Name_TX on every call.
        m_DataQuery.AddCriteria("Last_Name_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Last_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Last_Name_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "MI_TX string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_MI_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only input return early. A single letter such as "J" passes.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("MI_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_MI_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("MI_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_MI_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("MI_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_MI_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("MI_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_MI_TX.
    ''' </summary>
    Public Sub SetWhere_MI_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("MI_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_MI_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is read.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' The first matching code adds one criterion, and an unknown code adds none.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("MI_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("MI_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("MI_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("MI_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("MI_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_MI_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "MI_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_MI_TX_IsNull()
        ' Adds IsNull for MI_TX on every call.
        m_DataQuery.AddCriteria("MI_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_MI_TX_IsNotNull()
        m_DataQuery.AddCriteria("MI_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Address_TX string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text keeps its outer spaces.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        ' Whitespace-only input returns early. Text with inner spaces, such as "1 Main", passes
        ' unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Address_TX.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before the option.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are matched whole and in order, and an unmatched code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Address_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist, and an empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Address_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Address_TX_IsNull()
        ' Adds IsNull for Address_TX on every call.
        m_DataQuery.AddCriteria("Address_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Address_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "City_TX string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed as given.
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        ' Nothing and whitespace-only input add nothing.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_City_TX.
    ''' </summary>
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is compared.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' The first match wins, and an unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("City_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("City_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_City_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check, and an empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "City_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_City_TX_IsNull()
        ' Adds IsNull for City_TX on every call.
        m_DataQuery.AddCriteria("City_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("City_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "state_tx string where methods"
    ''' <summary>
    ''' The column name is lower case here and is passed exactly as written. Whitespace-only
    ''' text adds nothing.
    ''' </summary>
    Public Sub SetWhere_state_tx_Equals(ByVal value As String)
        ' Whitespace-only input returns early, and other text is passed unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("state_tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_state_tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("state_tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_state_tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("state_tx", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_state_tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("state_tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_state_tx.
    ''' </summary>
    Public Sub SetWhere_state_tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("state_tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_state_tx(ByVal value As String, ByVal QueryOption As String)
        ' The value is validated before the option.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are tried in order, and the first match adds the only criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("state_tx", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("state_tx", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("state_tx", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("state_tx", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("state_tx", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_state_tx_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist, and its entries are passed unchecked.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "state_tx"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_state_tx_IsNull()
        ' Adds IsNull for state_tx on every call, using the same lower-case column name as the
        ' other methods in this region.
        m_DataQuery.AddCriteria("state_tx", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_state_tx_IsNotNull()
        m_DataQuery.AddCriteria("state_tx", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Zip_TX string where methods"
    ''' <summary>
    ''' This column is typed "String", so a value like "02134" keeps its leading zero.
    ''' Whitespace-only text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        ' Only blank and Nothing input is rejected, so "0" and "00000" are valid values.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The text goes on as typed, so "02134" and "2134" are different values here.
            m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank. A prefix
    ''' such as "021" keeps its leading zero.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Zip_TX.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is read.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' One branch at most runs, and an unknown code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Zip_TX", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check, and an empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Zip_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Zip_TX_IsNull()
        ' Adds IsNull for Zip_TX on every call.
        m_DataQuery.AddCriteria("Zip_TX", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Zip_TX", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "CityStateZip string where methods"
    ''' <summary>
    ''' Whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_CityStateZip_Equals(ByVal value As String)
        ' Whitespace-only input returns early, and other text is passed unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CityStateZip", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_CityStateZip_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CityStateZip", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_CityStateZip_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CityStateZip", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_CityStateZip_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CityStateZip", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_CityStateZip.
    ''' </summary>
    Public Sub SetWhere_CityStateZip_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("CityStateZip", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_CityStateZip(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before the option.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are matched whole and in order, and an unmatched code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("CityStateZip", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("CityStateZip", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("CityStateZip", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("CityStateZip", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("CityStateZip", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_CityStateZip_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist, and an empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "CityStateZip"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_CityStateZip_IsNull()
        ' Adds IsNull for CityStateZip on every call.
        m_DataQuery.AddCriteria("CityStateZip", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_CityStateZip_IsNotNull()
        m_DataQuery.AddCriteria("CityStateZip", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Home_Phone string where methods"
    ''' <summary>
    ''' This column is typed "String", so the value is matched as text, with no numeric check.
    ''' Whitespace-only text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Equals(ByVal value As String)
        ' Only blank and Nothing input is rejected. Punctuation such as dashes or parentheses
        ' passes unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            ' The text is compared as given, so "555-0100" and "5550100" are different values
            ' here.
            m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Home_Phone.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_Home_Phone(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is compared.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' The first matching code adds one criterion, and an unknown code adds none.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Home_Phone", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Home_Phone", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check, and an empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Home_Phone"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Home_Phone_IsNull()
        ' Adds IsNull for Home_Phone on every call.
        m_DataQuery.AddCriteria("Home_Phone", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Home_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Home_Phone", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Cell_Phone string where methods"
    ''' <summary>
    ''' Matched as text, and whitespace-only text adds nothing. Other text is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Equals(ByVal value As String)
        ' Blank and Nothing input return early, and other text is matched exactly as typed.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Cell_Phone.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone(ByVal value As String, ByVal QueryOption As String)
        ' The value is validated before the option.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' Codes are tried in order, and an unmatched code adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Cell_Phone", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' The list must exist, and an empty one adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Cell_Phone"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Cell_Phone_IsNull()
        ' Adds IsNull for Cell_Phone on every call.
        m_DataQuery.AddCriteria("Cell_Phone", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cell_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Phone", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region


#Region "Fax_Phone string where methods"
    ''' <summary>
    ''' Matched as text, and whitespace-only text adds nothing. Other text is passed as given.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Equals(ByVal value As String)
        ' Blank and Nothing input return early, and other text is passed unchanged.
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds one Contains criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso _
            Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Adds one Startswith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds one EndsWith criterion with the trailing True for text that is not blank.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same criterion as the "ENC" option of SetWhere_Fax_Phone.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso _
           Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes match SetWhere_Sku_TX. Empty or Nothing means Equals.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before the option is read.
        If value IsNot Nothing AndAlso _
              Not String.IsNullOrEmpty(value.Trim) Then
            ' One branch at most runs, and codes outside the set add nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", Global.GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", Global.GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", Global.GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", Global.GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" adds Equals with the trailing True.
                m_DataQuery.AddCriteria("Fax_Phone", value, "String", Global.GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Nothing throws at Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Fax_Phone_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without a Nothing check, and an empty list adds nothing.
        If values.Count > 0 Then
            With MyBase.DataQuery.NewQueryCriteria
                .colname = "Fax_Phone"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub


    Public Sub SetWhere_Fax_Phone_IsNull()
        ' Adds IsNull for Fax_Phone on every call.
        m_DataQuery.AddCriteria("Fax_Phone", "", "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Fax_Phone_IsNotNull()
        ' Adds IsNotNull for Fax_Phone on every call, once per call.
        m_DataQuery.AddCriteria("Fax_Phone", "", "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#End Region
End Class
