' Builds the WHERE conditions for the V_Price_ChangeQueryHelper query, with one region of methods
' for each column. Every method either appends one condition to the shared m_DataQuery through
' AddCriteria, or fills a criteria object obtained from DataQuery.NewQueryCriteria. Successful
' calls add up, so a caller states each filter with its own call. Blank, non-numeric or zero input
' returns quietly without adding anything. Decimal columns are tagged "Decimal" and text columns
' "String" in each call.
Partial Public Class V_Price_ChangeQueryHelper
Inherits GalriVik.BaseQueryHelper


#Region "'Where' Clause Functions"

#Region " Where Mfg_Type_CD  Functions"

    ''' <summary>
    ''' Adds an equality condition on Mfg_Type_CD. The text is checked first, then converted to
    ''' Decimal, so the column is always compared against a number and never against the caller's
    ''' raw string.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)

        ' OrElse stops the check before value.Trim runs on Nothing. Nothing, "" and all-blank
        ' input such as "   " all leave the query unchanged.
        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        ' Non-numeric text such as "abc" fails IsNumeric and adds nothing, with no exception, so a
        ' typo in a filter field simply drops the filter.
        If IsNumeric(value) Then
            ' Zero is treated the same as no input. "0", "0.00" and "-0" all convert to 0 and
            ' return here, so this method can never produce a Mfg_Type_CD = 0 condition.
            If CDbl(value) = 0 Then
                Exit Sub
            End If

            ' For "12.50" the criterion value is 12.5D. A numeric string beyond Decimal's range,
            ' such as "1E30", passes both checks above, but then CDec throws an OverflowException
            ' here.
            Me.m_DataQuery.AddCriteria("Mfg_Type_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this method has no zero check, so "0" adds a Mfg_Type_CD greater-than-0
    ''' condition. The value is passed on as the original string with the "Decimal" type name and is
    ''' not converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Restricts Mfg_Type_CD to a fixed list of values. It uses DataQuery.NewQueryCriteria instead
    ''' of m_DataQuery.AddCriteria, so the new condition reaches the query only through that method.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_IN_List(ByVal values As List(Of String))

        ' An empty list adds no condition. A list that is Nothing throws a NullReferenceException
        ' here, because Count is read without a null check.
        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Mfg_Type_CD"
        criter.op = GalriVik.DataqueryOps.InQuery
        ' The entries are handed over as strings. No type name is set, and entries are not
        ' checked, trimmed, converted or de-duplicated, unlike the single-value methods above.
        criter.StaticInValues = values

    End Sub

    ''' <summary>
    ''' No input is needed, so this always adds a condition. String.Empty fills the value argument
    ''' only because AddCriteria takes a value for every operator.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_IsNull()

        Me.m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_Mfg_Type_CD_IsNull, with the same placeholder value and type name.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Mfg_Type_CD function 

#Region " Where Deposit_Item_ID  Functions"

    ''' <summary>
    ''' Same rules as the Mfg_Type_CD equality filter. Blank, non-numeric and zero input add
    ''' nothing, so an ID of 0 cannot be matched through this method.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            ' For example, "42" becomes 42D before it is stored in the condition.
            Me.m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passing "0" here is the way to keep only rows with a positive Deposit_Item_ID, because the
    ''' zero check used by the equality method is absent.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing. The caller must pass a real list object, because Nothing throws
    ''' when Count is read.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Deposit_Item_ID"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Always adds the condition. String.Empty is only the required value argument.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Deposit_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Deposit_Item_ID function 

#Region " Where Tax1_ID  Functions"

    ''' <summary>
    ''' Tax1_ID follows the same numeric equality rules as the other ID columns: trimmed-blank,
    ''' non-numeric and zero input all return without a condition.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            ' "7" is stored as 7D. Only the CDec result reaches the query, never the original
            ' text.
            Me.m_DataQuery.AddCriteria("Tax1_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The string goes through as given, so " 3" and "3" may reach AddCriteria differently. Only
    ''' the blank check trims, and the trimmed copy is thrown away.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax1_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Entries such as "1" and "01" are both kept as separate strings, because nothing in the list
    ''' is normalized.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Tax1_ID"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    Public Sub SetWhere_Tax1_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Tax1_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax1_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Tax1_ID function 

#Region " Where Tax2_ID  Functions"

    ''' <summary>
    ''' Same pattern as Tax1_ID, applied to the Tax2_ID column.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        ' The string "0.000" passes IsNumeric, but CDbl gives 0, so the method exits at the zero
        ' check.
        If IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            Me.m_DataQuery.AddCriteria("Tax2_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax2_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Empty lists add nothing. A Nothing list throws before any criterion is created.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Tax2_ID"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    Public Sub SetWhere_Tax2_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Tax2_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax2_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Tax2_ID function 

#Region " Where Tax3_ID  Functions"

    ''' <summary>
    ''' Tax3_ID equality filter. Zero means "no filter" here, as it does for every decimal Equals
    ''' method in this class.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            Me.m_DataQuery.AddCriteria("Tax3_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Negative input such as "-1" is numeric and passes straight through, with no range check.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax3_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax3_ID_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Tax3_ID"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    Public Sub SetWhere_Tax3_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Tax3_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax3_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Tax3_ID function 

#Region " Where Tax4_ID  Functions"

    ''' <summary>
    ''' Tax4_ID equality filter with the same guards. Only numeric, non-zero text produces a
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            Me.m_DataQuery.AddCriteria("Tax4_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the equality method, zero is accepted here.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax4_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Tax4_ID_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Tax4_ID"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    Public Sub SetWhere_Tax4_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Tax4_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax4_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Tax4_ID function 

#Region " Where Tax5_ID  Functions"

    ''' <summary>
    ''' Tax5_ID equality filter. "5.0" becomes 5D, while "0" and "" add nothing.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            Me.m_DataQuery.AddCriteria("Tax5_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Tax5_ID_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax5_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The list is not checked for blank entries, so [""] adds an IN condition that contains an
    ''' empty string.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Tax5_ID"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    Public Sub SetWhere_Tax5_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Tax5_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax5_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Tax5_ID function 

#Region " Where Tax6_ID  Functions"

    ''' <summary>
    ''' Tax6_ID equality filter, following the same guard order: blank check, numeric check, zero
    ''' check, then CDec.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            Me.m_DataQuery.AddCriteria("Tax6_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Tax6_ID_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Tax6_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Relies on NewQueryCriteria in the same way as the other list filters. No AddCriteria call is
    ''' made here.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Tax6_ID"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    Public Sub SetWhere_Tax6_ID_IsNull()

        Me.m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Tax6_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax6_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Tax6_ID function 

#Region " Where Deposit_Item_Name_TX  Functions"

    ''' <summary>
    ''' Exact match on a text column. No numeric or zero check applies, so "0" is a valid filter
    ''' value here.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        ' value is passed untrimmed, so " Bottle " and "Bottle" produce different conditions. The
        ' Trim above only decides whether the input is blank.
        Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' The trailing True passed to AddCriteria is the only extra argument compared with the Equals
    ''' form. Contains, StartsWith, EndsWith and EqualsNoCase all pass it.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_Contains(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Deposit_Item_Name_TX_StartsWith(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Deposit_Item_Name_TX_EndsWith(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' This differs from SetWhere_Deposit_Item_Name_TX_Equals only by the trailing True argument.
    ''' The operator is the same.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_EqualsNoCase(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" for Contains, "E" or empty for Equals, "SW" for
    ''' StartsWith, "EW" for EndsWith and "ENC" for Equals with the True flag. Any other code,
    ''' including lower-case "c", matches no branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf (QueryOption = "EW") Then
            Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Text values go into the IN list exactly as given, case and padding included.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Deposit_Item_Name_TX"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Same as the decimal IsNull filters, except that the type name is "String".
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_Name_TX_IsNull()

        Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Deposit_Item_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Deposit_Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Deposit_Item_Name_TX function 

#Region " Where Cost_NR  Functions"

    ''' <summary>
    ''' Equality on Cost_NR. Because zero is skipped, a cost of "0.00" cannot be filtered for
    ''' exactly, while "-3.5" passes and becomes -3.5D.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            Me.m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" adds a Cost_NR greater-than-0 condition, which keeps only positive costs.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List entries stay strings even though Cost_NR is filtered as "Decimal" everywhere else in
    ''' this region.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Cost_NR"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()

        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Cost_NR function 

#Region " Where Inventory_Qty_NR  Functions"

    ''' <summary>
    ''' Equality on Inventory_Qty_NR. "0" is dropped by the zero check, so this method cannot select
    ''' rows with zero quantity.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            If CDbl(value) = 0 Then
                Exit Sub
            End If
            Me.m_DataQuery.AddCriteria("Inventory_Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The quantity text reaches AddCriteria unconverted, alongside the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Inventory_Qty_NR_GreaterThan(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Inventory_Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Inventory_Qty_NR"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IsNull()

        Me.m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Inventory_Qty_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Inventory_Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Inventory_Qty_NR function 

#Region " Where Discontinued_YN  Functions"

    ''' <summary>
    ''' Plain equality on a text flag column. The value is not limited to "Y" or "N", so any
    ''' non-blank text is accepted.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Discontinued_YN_Contains(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        ' Contains, StartsWith and EndsWith on this column all pass the trailing True argument,
        ' like the other text columns.
        Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Discontinued_YN_StartsWith(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_Discontinued_YN_EndsWith(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_Discontinued_YN_EqualsNoCase(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Deposit_Item_Name_TX. An unknown code such as "X"
    ''' adds no condition.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN(ByVal value As String, ByVal QueryOption As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf (QueryOption = "EW") Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("Discontinued_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Nothing throws when Count is read. An empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "Discontinued_YN"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    ''' <summary>
    ''' Adds the condition unconditionally, with a "String" type name and an empty placeholder
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Discontinued_YN_IsNull()

        Me.m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Discontinued_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Discontinued_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where Discontinued_YN function 

#Region " Where TransmitToScale_YN  Functions"

    ''' <summary>
    ''' Exact match on TransmitToScale_YN. Only Nothing or all-blank input is rejected; the value
    ''' itself is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_TransmitToScale_YN_Contains(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_TransmitToScale_YN_StartsWith(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_TransmitToScale_YN_EndsWith(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    Public Sub SetWhere_TransmitToScale_YN_EqualsNoCase(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        ' Matches the Equals method except for the trailing True passed to AddCriteria.
        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

    ''' <summary>
    ''' The option codes map to operators the same way as for the other text columns. Only the exact
    ''' codes "C", "E", "SW", "EW" and "ENC", or an empty/Nothing option, produce a condition.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN(ByVal value As String, ByVal QueryOption As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf (QueryOption = "SW") Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        ElseIf (QueryOption = "EW") Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
            Me.m_DataQuery.AddCriteria("TransmitToScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' A non-empty list is always turned into a criterion, even when every entry is blank.
    ''' </summary>
    Public Sub SetWhere_TransmitToScale_YN_IN_List(ByVal values As List(Of String))

        If values.Count <= 0 Then
            Exit Sub
        End If

        Dim criter As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

        criter.colname = "TransmitToScale_YN"
        criter.op = GalriVik.DataqueryOps.InQuery
        criter.StaticInValues = values

    End Sub

    Public Sub SetWhere_TransmitToScale_YN_IsNull()

        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_TransmitToScale_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("TransmitToScale_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region ' '' end Where TransmitToScale_YN function 

#Region " Where DeleteFromScale_YN  Functions"

    ''' <summary>
    ''' Exact match on DeleteFromScale_YN, guarded only against Nothing or blank input.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_Equals(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Passes the trailing True, like every Contains filter in this class.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_Contains(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_DeleteFromScale_YN_StartsWith(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)

    End Sub

    Public Sub SetWhere_DeleteFromScale_YN_EndsWith(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub

    ''' <summary>
    ''' Uses the same operator as the Equals method above, separated from it only by the True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_EqualsNoCase(ByVal value As String)

        If (value Is Nothing) OrElse (String.IsNullOrEmpty(value.Trim)) Then
            Exit Sub
        End If

        Me.m_DataQuery.AddCriteria("DeleteFromScale_YN", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub

#End Region ' '' end Where DeleteFromScale_YN function 

#End Region ' '' end Where Functions
End Class ' '' End V_Price_ChangeQueryHelper
