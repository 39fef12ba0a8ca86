' Builds WHERE conditions on item columns for a V_ItemQueryHelper, each public method turning one
' caller value and one comparison kind into a criterion on the m_DataQuery object the rest of the
' class shares. The single-value methods check their input first. They then call
' m_DataQuery.AddCriteria with the column name, the value, the type tag "String" and a
' DataqueryOps operator, adding a trailing True on the Contains, StartsWith, EndsWith and no-case
' equality calls. The per-column dispatchers map a short option code onto those same calls. List
' methods fill a DataQueryCriteria taken from DataQuery.NewQueryCriteria, and the null checks pass
' String.Empty with no caller value.
Imports GalriVik

Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper

#Region "Where 섹션 - Image_Url_TX 포함의 값들(DataList)"
    ''' <summary>
    ''' An empty list returns without doing anything, and a Nothing list throws
    ''' NullReferenceException on values.Count before any criterion exists. For a non-empty list
    ''' such as {"a.png", "b.png"} it takes a fresh criterion from DataQuery.NewQueryCriteria and
    ''' sets the column, the InQuery operator and the list on it.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(values As System.Collections.Generic.List(Of System.String))
        If values.Count > 0 Then
            Dim OneCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            OneCriteria.colname = "Image_Url_TX"
            OneCriteria.op = DataqueryOps.InQuery
            OneCriteria.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Where 섹션 - Image_Url_TX NULL 입력여부"
    ''' <summary>
    ''' Takes no argument and has no guard, so every call reaches AddCriteria again. String.Empty
    ''' fills the value slot because the method has no caller value to pass.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same shape as the IsNull call but with DataqueryOps.IsNotNull. Nothing stops a caller from
    ''' calling both for Image_Url_TX, and each becomes its own AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Where 섹션 - Tax_YN 포함"
    ''' <summary>
    ''' Adds an exact-match criterion on Tax_YN only when value holds something besides white space.
    ''' Nothing, "" and "   " each return without a call, while "Y" reaches AddCriteria. No fifth
    ''' argument is passed, and that is what separates this method from
    ''' SetWhere_Tax_YN_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(value As System.String)
        ' AndAlso short-circuits, so value.Trim is never evaluated on Nothing. With a plain And,
        ' the Trim call would throw NullReferenceException for a missing value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Trim is used only for the emptiness test. " Y " passes the test and is handed to
            ' AddCriteria with its spaces intact.
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Uses DataqueryOps.Contains and passes True as the trailing argument, as the StartsWith and
    ''' EndsWith variants below also do.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_YN_StartsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Tax_YN_EndsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Calls AddCriteria with the same _Equals operator as SetWhere_Tax_YN_Equals, and the trailing
    ''' True is the only difference between the two.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Single entry point that picks the operator from QueryOption. "C" gives Contains, "E" or an
    ''' empty string gives _Equals without the flag, "SW" gives StartsWith, "EW" gives EndsWith, and
    ''' "ENC" gives _Equals with True, matching the dedicated methods above call for call. Any other
    ''' code, such as "X", matches no branch, and the method returns having added nothing and raised
    ''' no error.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(value As System.String, QueryOption As String)
        ' The value guard runs before the option is examined, so an empty value with a valid code
        ' such as "C" still adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub
#End Region
#Region "Where 섹션 - Tax_YN 포함의 값들(DataList)"
    ''' <summary>
    ''' Same steps as the Image_Url_TX list method, with Tax_YN as the column. A one-element list
    ''' such as {"Y"} still takes the InQuery route rather than an equality call.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(values As System.Collections.Generic.List(Of System.String))
        If values.Count > 0 Then
            Dim OneCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            OneCriteria.colname = "Tax_YN"
            OneCriteria.op = DataqueryOps.InQuery
            OneCriteria.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Where 섹션 - Tax_YN NULL 입력여부"
    ''' <summary>
    ''' Adds a Tax_YN IsNull criterion unconditionally. Calling it twice makes two AddCriteria calls
    ''' with the same arguments.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Where 섹션 - Fract_YN 포함"
    ''' <summary>
    ''' Trace: value "N" passes the Nothing and Trim checks and reaches AddCriteria("Fract_YN", "N",
    ''' "String", _Equals). Value Nothing stops at the first half of the AndAlso.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Fract_YN_Contains(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Fract_YN_StartsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Fract_YN_EndsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Fract_YN_EqualsNoCase(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for Fract_YN with the same code table as the Tax_YN one. For ("N", "EW") the
    ''' guard passes and the "C", "E"/empty and "SW" tests fail. The EndsWith branch then adds the
    ''' criterion with True.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(value As System.String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub
#End Region
#Region "Where 섹션 - Fract_YN 포함의 값들(DataList)"
    ''' <summary>
    ''' Entries are neither filtered nor trimmed. A list {"", " "} has Count 2 and is set on the
    ''' criterion unchanged, and only a Count of zero skips the work.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(values As System.Collections.Generic.List(Of System.String))
        If values.Count > 0 Then
            Dim OneCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            OneCriteria.colname = "Fract_YN"
            OneCriteria.op = DataqueryOps.InQuery
            OneCriteria.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Where 섹션 - Fract_YN NULL 입력여부"
    ''' <summary>
    ''' Unlike the value methods, the null checks take no input to validate, so they have no early
    ''' return.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Where 섹션 - Prompt_For_Price_YN 포함"
    ''' <summary>
    ''' A string holding only tabs or line breaks is rejected too, because String.Trim with no
    ''' arguments strips all white-space characters, not only spaces.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_Contains(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace for ("Y", "SW"): the guard passes and the "C" and "E"/empty tests fail. The StartsWith
    ''' branch then passes True, as the other prefix, suffix and substring calls do.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(value As System.String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub
#End Region
#Region "Where 섹션 - Prompt_For_Price_YN 포함의 값들(DataList)"
    ''' <summary>
    ''' The column name is the literal "Prompt_For_Price_YN" here and in every AddCriteria call for
    ''' this column in this file. Renaming the column means editing each of those strings.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(values As System.Collections.Generic.List(Of System.String))
        If values.Count > 0 Then
            Dim OneCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            OneCriteria.colname = "Prompt_For_Price_YN"
            OneCriteria.op = DataqueryOps.InQuery
            OneCriteria.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Where 섹션 - Prompt_For_Price_YN NULL 입력여부"
    ''' <summary>
    ''' Keeps the same argument shape as the value-based calls, with String.Empty in the value slot
    ''' and the type tag "String".
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Where 섹션 - POS_Discountable_YN 포함"
    ''' <summary>
    ''' Exact match on POS_Discountable_YN. White-space-only input counts the same as no input, so a
    ''' blank value adds no condition for this column rather than a condition on the empty string.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_Contains(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_StartsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_EndsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Codes are compared as whole strings, so "SWX" or "C " match no branch and add nothing.
    ''' Callers must pass the exact codes.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(value As System.String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub
#End Region
#Region "Where 섹션 - POS_Discountable_YN 포함의 값들(DataList)"
    ''' <summary>
    ''' values is assigned as given, with no removal of repeats, so {"Y", "Y"} keeps both entries.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(values As System.Collections.Generic.List(Of System.String))
        If values.Count > 0 Then
            Dim OneCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            OneCriteria.colname = "POS_Discountable_YN"
            OneCriteria.op = DataqueryOps.InQuery
            OneCriteria.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Where 섹션 - POS_Discountable_YN NULL 입력여부"
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Pairs with SetWhere_POS_Discountable_YN_IsNull: both pass the column and String.Empty and
    ''' differ only in the operator.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Where 섹션 - Variable_Weight_YN 포함"
    ''' <summary>
    ''' The value check comes before any call, so rejected input leaves m_DataQuery untouched.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_Contains(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_StartsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_EndsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace for (" Y", "ENC"): Trim gives "Y", so the guard passes. No earlier code matches, and
    ''' the ENC branch adds _Equals with True using the untrimmed " Y".
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(value As System.String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub
#End Region
#Region "Where 섹션 - Variable_Weight_YN 포함의 값들(DataList)"
    ''' <summary>
    ''' NewQueryCriteria is reached only inside the Count check, so an empty list creates no
    ''' criterion object at all.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(values As System.Collections.Generic.List(Of System.String))
        If values.Count > 0 Then
            Dim OneCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            OneCriteria.colname = "Variable_Weight_YN"
            OneCriteria.op = DataqueryOps.InQuery
            OneCriteria.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Where 섹션 - Variable_Weight_YN NULL 입력여부"
    ''' <summary>
    ''' Adds IsNull on Variable_Weight_YN with no precondition and no input.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Where 섹션 - Food_Stamps_YN 포함"
    ''' <summary>
    ''' Trace: "" and "  " stop at the Trim check and add nothing, while "Y" produces an unflagged
    ''' _Equals on Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_Contains(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_StartsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_EndsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace for ("Y", ""): the "C" test fails and the second test matches String.Empty. The result
    ''' is the unflagged _Equals, identical to SetWhere_Food_Stamps_YN_Equals("Y").
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(value As System.String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
        End If
    End Sub
#End Region
#Region "Where 섹션 - Food_Stamps_YN 포함의 값들(DataList)"
    ''' <summary>
    ''' Same criterion-building steps as the other list methods, with Food_Stamps_YN as the column
    ''' name.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(values As System.Collections.Generic.List(Of System.String))
        If values.Count > 0 Then
            Dim OneCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            OneCriteria.colname = "Food_Stamps_YN"
            OneCriteria.op = DataqueryOps.InQuery
            OneCriteria.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Where 섹션 - Food_Stamps_YN NULL 입력여부"
    ''' <summary>
    ''' Each call passes Food_Stamps_YN with DataqueryOps.IsNull to AddCriteria, whatever criteria
    ''' were added before.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Where 섹션 - Rain_Check_YN 포함"
    ''' <summary>
    ''' Exact match on Rain_Check_YN, guarded by the same Nothing and Trim checks as every other
    ''' single-value method here.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_Contains(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_StartsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_EndsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace for ("N", "C"): the first test matches, so Contains with True is added and none of the
    ''' later codes are examined.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(value As System.String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "Where 섹션 - Rain_Check_YN 포함의 값들(DataList)"
    ''' <summary>
    ''' A Nothing list throws on values.Count, and an empty list returns quietly, as in the other
    ''' list methods.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(values As System.Collections.Generic.List(Of System.String))
        If values.Count > 0 Then
            Dim OneCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            OneCriteria.colname = "Rain_Check_YN"
            OneCriteria.op = DataqueryOps.InQuery
            OneCriteria.StaticInValues = values
        End If
    End Sub
#End Region
#Region "Where 섹션 - Rain_Check_YN NULL 입력여부"
    Public Sub SetWhere_Rain_Check_YN_IsNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds IsNotNull on Rain_Check_YN, with String.Empty in the value slot and no guard.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNotNull()
        m_DataQuery.AddCriteria("Rain_Check_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "Where 섹션 - Creat_BY 포함"
    ''' <summary>
    ''' Creat_BY follows the same single-value pattern as the flag columns. A blank or Nothing value
    ''' adds no condition, and any other string is passed to AddCriteria as given.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring search on Creat_BY. For "adm" the call is AddCriteria("Creat_BY", "adm", "String",
    ''' Contains, True).
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same _Equals operator as SetWhere_Creat_BY_Equals, told apart from it only by the trailing
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As System.String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

#End Region
End Class
