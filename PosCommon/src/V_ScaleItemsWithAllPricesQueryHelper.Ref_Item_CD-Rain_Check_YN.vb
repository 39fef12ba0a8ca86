' Turns caller filter values into criteria on the shared m_DataQuery for nullable checks on
' Ref_Item_CD and text matches on Image_Url_TX and a set of _YN flag columns, ending with
' Rain_Check_YN. Each column gets the same family of setters: single-operator methods, one
' dispatcher that picks an operator from a QueryOption code, an IN-list builder, and
' IsNull/IsNotNull checks. Value-taking setters return without touching the query when the value
' is Nothing, empty or whitespace, so callers can pass raw form input unfiltered. Every setter
' writes to the same query object, so criteria from several calls all land on it in call order,
' and calling a setter twice makes two calls to it.
Partial Public Class V_ScaleItemsWithAllPricesQueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Takes no value and has no guard, so every call reaches AddCriteria; String.Empty only fills
    ''' the value slot the operator does not read from the caller.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of the IsNull setter above, differing only in the operator passed; calling both
    ''' for the same column sends two opposing criteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The OrElse matters: it stops Trim from being called on Nothing, which would throw. The trim
    ''' is used only for the test, so " a.png" passes the guard and is sent with its leading space
    ''' intact.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument, while
    ''' plain Equals omits it.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Image_Url_TX_Equals only in passing True as the fifth argument;
    ''' operator, column and type string are the same.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Maps a short code to one of the single-operator calls: "C" Contains, "E" or empty Equals,
    ''' "SW" StartsWith, "EW" EndsWith, "ENC" Equals with the True flag. Any other code, such as
    ''' "X", falls through every branch and adds nothing, with no error.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        ' Branches are tested top to bottom and the first match wins, so an empty QueryOption
        ' always takes the "E" branch below and is added without the True flag.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws NullReferenceException at the Count test, while an empty list adds
    ''' nothing; unlike the string setters there is no per-item trimming or blank check.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            ' Builds the criterion by setting fields on the object DataQuery.NewQueryCriteria
            ' returns, rather than through AddCriteria; no type string such as "String" is set on
            ' it here.
            Dim _crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            _crit.colname = "Image_Url_TX"
            _crit.op = GalriVik.DataqueryOps.InQuery
            _crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Like every IsNull/IsNotNull setter in this class, it has no guard and takes no argument, so
    ''' it always calls AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Worked case: "Y" adds one Equals criterion on Tax_YN; "  " trims to empty and returns early,
    ''' so no Tax_YN filter is applied at all rather than one matching blanks.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Same guard as the Equals setter, so a blank search box adds no Contains criterion instead of
    ''' one that would match every row.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Worked case: ("Y", "SW") skips "C" and "E", matches "SW" and adds a StartsWith criterion
    ''' with the True flag; ("", "SW") exits at the guard before the code is looked at.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Guarded only by Count, so a list such as {"Y", "N"} is attached as StaticInValues exactly as
    ''' given, including any blank entries.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim _crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            _crit.colname = "Tax_YN"
            _crit.op = GalriVik.DataqueryOps.InQuery
            _crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Can be combined with value setters on Tax_YN; each call adds its own criterion
    ''' independently.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The value is not trimmed before use, so "Y " passes the guard and is compared as "Y " with
    ''' the trailing space.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' In Visual Basic a Nothing string compares equal to "" with =, so a Nothing QueryOption takes
    ''' the "E" branch and adds a plain Equals criterion instead of throwing.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets three fields on the new criterion: column name, the InQuery operator and the caller's
    ''' list as static values.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim _crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            _crit.colname = "Fract_YN"
            _crit.op = GalriVik.DataqueryOps.InQuery
            _crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Passes String.Empty as the value argument, same as the other null checks, so the operator
    ''' alone decides the test.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guard first, then a single Equals criterion on Prompt_For_Price_YN; nothing is added for
    ''' Nothing or whitespace input.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Same as the Equals setter above plus the True fifth argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Codes are compared with =, so only the exact strings listed select a branch; a code with
    ''' extra spaces, such as "C ", matches none and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Count is read before anything else, so this must be given a list instance even when there
    ''' are no values to filter on.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim _crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            _crit.colname = "Prompt_For_Price_YN"
            _crit.op = GalriVik.DataqueryOps.InQuery
            _crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' No value needed; each call adds one IsNotNull criterion on Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Guard then Equals, following the same pattern as the other _YN columns, so blank input
    ''' leaves POS_Discountable_YN unfiltered.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Worked case: ("N", "EW") fails "C", "E" and "SW", matches "EW" and adds an EndsWith
    ''' criterion with the True flag, like SetWhere_POS_Discountable_YN_EndsWith("N").
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Builds the criterion through NewQueryCriteria like the other IN-list setters, with InQuery
    ''' as the operator.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim _crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            _crit.colname = "POS_Discountable_YN"
            _crit.op = GalriVik.DataqueryOps.InQuery
            _crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Whitespace-only input is treated the same as Nothing and skipped, so " " adds no
    ''' Variable_Weight_YN criterion.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Equals operator with the True fifth argument; otherwise the same call as
    ''' SetWhere_Variable_Weight_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' With ("Y", "E") this adds the same criterion as SetWhere_Variable_Weight_YN_Equals("Y");
    ''' with ("Y", "ENC") it matches SetWhere_Variable_Weight_YN_EqualsNoCase("Y").
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty list returns without a criterion, which leaves Variable_Weight_YN unfiltered rather
    ''' than matching no rows.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim _crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            _crit.colname = "Variable_Weight_YN"
            _crit.op = GalriVik.DataqueryOps.InQuery
            _crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same guard and single Equals criterion as the other flag columns; "N" adds one criterion on
    ''' Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains with the True flag; the value is passed untrimmed, so " Y" matches differently from
    ''' "Y".
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' The value guard runs before the code is examined, so ("", "C") exits early and an unknown
    ''' code with a valid value also adds nothing.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Values go in as the caller's own List(Of String) on StaticInValues, with no filtering of
    ''' blanks or duplicates here.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then

            Dim _crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            _crit.colname = "Food_Stamps_YN"
            _crit.op = GalriVik.DataqueryOps.InQuery
            _crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional: each call adds an IsNotNull criterion on Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Rain_Check_YN follows the same pattern: guard against Nothing or whitespace, then one Equals
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Contains on Rain_Check_YN with the True fifth argument, like the other partial-match
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' StartsWith with the True flag; " " is rejected by the guard before AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
    End Sub

    ''' <summary>
    ''' EndsWith with the True flag; the guard rejects Nothing and blank values.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' The last setter in the class; Equals plus the True fifth argument, skipped for Nothing or
    ''' whitespace input.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim()) = True Then Exit Sub

        m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

End Class
