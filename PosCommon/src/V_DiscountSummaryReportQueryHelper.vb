''' <summary>
''' Builds the filter for a discount summary report query by adding criteria, one column at a time,
''' to the m_DataQuery inherited from GalriVik.BaseQueryHelper. Callers invoke any mix of the
''' SetWhere methods, and each call stands alone, sharing only that query object. Most methods first
''' reject blank input, then check the text with IsNumeric or IsDate. Input that fails a check adds
''' no criterion and raises no error. Numeric columns are labelled "Decimal", text columns "String"
''' and Trans_DT "DateTime", and text columns add an option-code selector that maps short codes to
''' operators.
''' </summary>
Public Class V_DiscountSummaryReportQueryHelper
    Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Nothing, empty and whitespace-only input is skipped, and so is any numeric text whose value
    ''' is zero. For example, "0" and "0.00" pass IsNumeric but fail CDbl(value) &lt;&gt; 0, so they
    ''' add nothing, while "12" is converted with CDec and matched as 12D. Non-numeric text such as
    ''' "abc" is also skipped silently.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then

                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here, so "0" adds a Store_ID &gt; 0 criterion.
    ''' The value goes to AddCriteria as the caller's original string, labelled "Decimal", rather
    ''' than as a converted number.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) Then

                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list must not be Nothing, because Count is read before any other check; an empty list
    ''' adds nothing. Entries are not tested for being numeric. They are set as StaticInValues on a
    ''' criteria object taken from NewQueryCriteria, instead of going through AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "Store_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Takes no input and has no guard, so every call reaches AddCriteria. The "Decimal" label
    ''' matches the other Store_ID methods.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Only Nothing, empty and whitespace-only strings are rejected. The value itself is not
    ''' trimmed, so " Main " reaches AddCriteria with its surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_StoreName_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Passes True as the extra AddCriteria argument, as the StartsWith, EndsWith and EqualsNoCase
    ''' variants also do. Plain Equals omits it, and that omission is the only difference between
    ''' Equals and EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_StoreName_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_StoreName_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_StoreName_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_StoreName_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps an option code to an operator: "C" Contains, "E" Equals, "SW" StartsWith, "EW" EndsWith
    ''' and "ENC" the True-flagged Equals. VB string equality treats Nothing as an empty string, so
    ''' a Nothing or empty option selects the plain Equals branch. Any other code, such as "X" or
    ''' lowercase "c", falls through every branch and adds nothing.
    ''' </summary>
    Public Sub SetWhere_StoreName(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("StoreName", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If

        End If
    End Sub
    ''' <summary>
    ''' Same contract as the Store_ID list: a Nothing list throws when Count is read, and an empty
    ''' list adds nothing. Entries are passed without trimming or filtering of blanks.
    ''' </summary>
    Public Sub SetWhere_StoreName_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "StoreName"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Unconditional, like the other null tests; the "String" label matches the rest of the
    ''' StoreName methods.
    ''' </summary>
    Public Sub SetWhere_StoreName_IsNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_StoreName_IsNotNull()
        m_DataQuery.AddCriteria("StoreName", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Follows the Store_ID pattern: "3" becomes 3D and is matched, while "0", "abc" and "   " each
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then

                m_DataQuery.AddCriteria("Ref_Discount_Level_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and negative numbers and forwards the untouched string, so "-1" adds a
    ''' greater-than -1 criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) Then

                m_DataQuery.AddCriteria("Ref_Discount_Level_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count; an empty list adds nothing, and entries are not checked for
    ''' being numeric.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_Level_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "Ref_Discount_Level_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Ref_Discount_Level_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Discount_Level_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Discount_Level_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Text rules apply: only blank input is rejected, and there is no length or format check.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A whitespace-padded value such as " off " passes the blank check and is handed to
    ''' AddCriteria untrimmed.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes as SetWhere_StoreName. For example, ("Disc", "SW") adds a Name_TX
    ''' StartsWith "Disc" criterion with the True flag, and ("Disc", Nothing) falls to plain Equals.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If

        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "Name_TX"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' This code column is handled as text with no numeric check, so "007" is passed as the string
    ''' "007" rather than as 7.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code mapping as the other selectors; an unrecognised code adds no criterion, and the
    ''' value is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If

        End If
    End Sub
    ''' <summary>
    ''' List entries are kept as given, so leading zeros and spaces in the codes remain.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "Ref_Sale_Dtl_CD"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Only text that IsDate accepts is used. CDate then parses it with the current culture's date
    ''' rules, so the same text can give different dates under different regional settings. This
    ''' path goes through AddCriteria and does not set TruncDate, unlike
    ''' SetWhere_Trans_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsDate(value) Then

                m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True and delegates to the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The outcome depends on which strings parse. Two valid dates give a Between from start to
    ''' end, used in the order given with no swap. A valid start with a blank or invalid end gives
    ''' an Equals on the start alone. A blank or invalid start adds nothing, even when the end is
    ''' valid. EndValue needs no Nothing check, because IsDate returns False for Nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)


        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then

                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Trans_DT"
                dqc.value = CDate(StartValue)
                dqc.Endvalue = CDate(EndValue)
                dqc.op = GalriVik.DataqueryOps.Between
                ' TruncDate comes from the caller in both branches, and the two-argument overload
                ' always passes True.
                dqc.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then

                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Trans_DT"
                dqc.value = CDate(StartValue)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = TruncDateField
                dqc.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Behaves like the start-only branch of the range method, with truncation forced on. Blank or
    ''' unparseable input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)


        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If IsDate(value) Then

                Dim dqc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                dqc.colname = "Trans_DT"
                dqc.value = CDate(value)
                dqc.op = GalriVik.DataqueryOps._Equals
                dqc.TruncDate = True
                dqc.DataType = "DateTime"

            End If

        End If

    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing and no blank check. Passing Nothing
    ''' from VB yields Date's default value, and that value is still added as a criterion.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Pairs with SetWhere_Trans_DT_GreaterThan to bound Trans_DT from both sides. Each call adds
    ''' its own criterion with no validation.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unconditional, and it uses the same "DateTime" label as the other Trans_DT criteria.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' As with the other Decimal columns, "0" is skipped, so this method cannot select an amount of
    ''' zero. "12.50" passes and is matched as 12.5D.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then

                m_DataQuery.AddCriteria("Amnt_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Negative text such as "-5" passes IsNumeric and is forwarded as the string "-5".
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) Then

                m_DataQuery.AddCriteria("Amnt_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count. Entries are not checked, so non-numeric text reaches
    ''' StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Amnt_Nr_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "Amnt_Nr"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Amnt_Nr_IsNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Amnt_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' "0" adds nothing here, so a zero quantity cannot be matched through Equals; non-numeric text
    ''' is also ignored.
    ''' </summary>
    Public Sub SetWhere_Qty_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then

                m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' "0" is accepted here, so Qty greater than zero is a valid filter even though Qty_Equals
    ''' ignores "0".
    ''' </summary>
    Public Sub SetWhere_Qty_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) Then

                m_DataQuery.AddCriteria("Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing, and a Nothing list throws before any check.
    ''' </summary>
    Public Sub SetWhere_Qty_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "Qty"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Qty_IsNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same guard as the other numeric Equals methods: blank, non-numeric and zero input add
    ''' nothing, and any other value is converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then

                m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' No zero exclusion and no conversion; the original string is forwarded with the "Decimal"
    ''' label.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) Then

                m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list must not be Nothing; its entries become StaticInValues without any numeric check.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "Reg_Num_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Users_UserID is a separate column from User_ID below, so a criterion on one does not filter
    ''' the other. "7" is matched as 7D, and "0" is skipped.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then

                m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0" and negative values and passes the string unconverted.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) Then

                m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "Users_UserID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_Users_UserID_IsNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same rules as Users_UserID but on the User_ID column: zero, blank and non-numeric input add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then

                m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Forwards any numeric text, including zero, as the original string.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) Then

                m_DataQuery.AddCriteria("User_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' The entries are not validated before being set as StaticInValues.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "User_ID"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' A sale number of "0" is skipped, while "1001" is converted with CDec and matched as 1001D.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then

                m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric text, including "0", and passes it unconverted.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            'Add field by calling parameterized method
            If IsNumeric(value) Then

                m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            Else
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list leaves the query unchanged; entries are
    ''' used as given.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then

            Dim dqc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            dqc.colname = "POS_Sale_NR"
            dqc.op = GalriVik.DataqueryOps.InQuery
            dqc.StaticInValues = values

        End If

    End Sub

    ''' <summary>
    ''' Unconditional; every call reaches AddCriteria with the "Decimal" label, as the IsNotNull
    ''' variant below also does.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
