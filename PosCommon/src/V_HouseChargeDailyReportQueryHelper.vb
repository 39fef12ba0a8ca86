Imports GalriVik

''' <summary>
''' Builds the filter criteria for the house charge daily report. Each SetWhere_ method adds at most
''' one criterion to the query it inherits. Methods that take text skip Nothing, empty or blank
''' input and add nothing.
''' </summary>
Public Class V_HouseChargeDailyReportQueryHelper
    Inherits GalriVik.BaseQueryHelper

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Setting the Where Clauses"


#Region "Payment_Name_TX"

    ''' <summary>
    ''' Equals
    ''' Payment_Name_TX Equals string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX_Equals(ByVal value As String)
        ' Whitespace-only input is skipped, but a value that passes is sent untrimmed. For
        ' example, "  Visa " is matched with its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' No trailing True here. That flag is the only difference from
            ' SetWhere_Payment_Name_TX_EqualsNoCase.
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains
    ''' Payment_Name_TX Contains string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts With
    ''' Payment_Name_TX Starts With string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends With
    ''' Payment_Name_TX Ends With string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals No Case
    ''' Payment_Name_TX Equals No Case string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True is what separates this from SetWhere_Payment_Name_TX_Equals. Both
            ' use the EQUALS operator.
            m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Depending on the passed QueryOption (C: Contains, E: Equals, SW:Starts With, EW:Ends With, ENC: Equals No Case),
    ''' Payment_Name_TX match against a string.
    ''' This method is used to circumvent having to import DataqueryOps in UI layer.
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Options are checked in this order, and the first match wins. String.Empty selects
            ' the plain EQUALS branch. Any code not listed, such as "X", adds no criterion at all.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                ' Passes True, the same as SetWhere_Payment_Name_TX_EqualsNoCase.
                m_DataQuery.AddCriteria("Payment_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' INList
    ''' Payment_Name_TX IN List of string. 
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX_IN_List(values As List(Of String))
        ' values must not be Nothing, because .Count is read before any check. An empty list adds
        ' nothing. Items are passed on as given, with no trimming or removal of duplicates.
        If values.Count > 0 Then
            ' The criterion is set up on the object that NewQueryCriteria returns. No AddCriteria
            ' call follows.
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Payment_Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull
    ''' Payment_Name_TX IsNull.
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Payment_Name_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' IsNotNull
    ''' Payment_Name_TX IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Payment_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Payment_Name_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region "Amount_NR"

    ''' <summary>
    ''' Equals
    ''' Amount_NR Equals number.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Amount_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsNumeric decides whether the text is used at all. Text that is not a number, such
            ' as "abc", is ignored without any error.
            If (IsNumeric(value)) Then
                ' Zero is treated as "no filter". "0", "0.00" and " 0 " all add nothing, so this
                ' method can never filter for an amount of zero. Use the IsNull or IN list methods
                ' for that.
                If CDbl(value) <> 0 Then
                    ' CDec is used so the value is compared as a Decimal, matching the "Decimal"
                    ' type name.
                    m_DataQuery.AddCriteria("Amount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater Than
    ''' Amount_NR GreaterThan number.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Amount_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (IsNumeric(value)) Then
                ' Unlike the Equals method, zero is accepted here, so "0" filters for amounts
                ' above zero. The text is passed as given, not converted with CDec.
                m_DataQuery.AddCriteria("Amount_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' INList
    ''' Amount_NR IN List of numbers. 
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IN_List(values As List(Of String))
        ' Same rules as SetWhere_Payment_Name_TX_IN_List. Numbers stay strings and are not checked
        ' with IsNumeric.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Amount_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull
    ''' Amount_NR IsNull.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IsNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' IsNotNull
    ''' Amount_NR IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region "Pay_DT"

    ''' <summary>
    ''' Equals
    ''' Pay_DT Equals date.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (IsDate(value)) Then
                ' CDate keeps any time part of the input. TruncDate is not set here, unlike
                ' SetWhere_Pay_DT_DateTrunc and the Range overloads.
                m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Range
    ''' Pay_DT Between dates. Initializes the date comparison including
    ''' the passed start and end dates.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults to truncating, so a range such as "3/1" to "3/5" compares on dates only.
        SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Range
    ''' Pay_DT Between dates. Initializes the date comparison including
    ''' the passed start and end dates. TruncateDate flag allows user
    ''' to specify whether to truncate the Date Portion in the DB. The Default
    ''' is True (as in the overload above).
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A start date is required. If only an end date is given, nothing is added.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' The BETWEEN case is tried first, so a valid pair always gives a range. Both ends are
            ' included.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Pay_DT"
                    .value = CDate(StartValue)
                    ' No check that the end date comes after the start date. A reversed pair is
                    ' passed as given.
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField  ' Truncate the Date portion in the DB
                End With
            ElseIf IsDate(StartValue) Then
                ' Falls back to a single-day match when EndValue is Nothing, blank or not a date.
                ' For example, ("3/1", "") filters on 3/1 only.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Pay_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' DateTrunc
    ''' Pay_DT Truncated compare is to be done.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (IsDate(value)) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Pay_DT"
                    .value = CDate(value)
                    .op = DataqueryOps._Equals
                    ' This is always truncated, so any time part of value is ignored in the
                    ' comparison.
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan
    ''' Pay_DT GreaterThan Value.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_GreaterThan(value As Date)
        ' A Date can't be empty. Nothing from a caller arrives as Date.MinValue and is still added
        ' as a criterion.
        Me.m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub

    ''' <summary>
    ''' LessThan
    ''' Pay_DT LessThan Value.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_LessThan(value As Date)
        ' Same as GreaterThan. The boundary value itself is excluded.
        Me.m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub

    ''' <summary>
    ''' IsNull
    ''' Pay_DT IsNull.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' IsNotNull
    ''' Pay_DT IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNotNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region "Ref_Sale_Pay_CD"

    ''' <summary>
    ''' Equals
    ''' Ref_Sale_Pay_CD Equals string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        ' Same rules as the Payment_Name_TX filters: blank input is skipped and the value is sent
        ' untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains
    ''' Ref_Sale_Pay_CD Contains string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Starts With
    ''' Ref_Sale_Pay_CD Starts With string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Ends With
    ''' Ref_Sale_Pay_CD Ends With string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Equals No Case
    ''' Ref_Sale_Pay_CD Equals No Case string.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Depending on the passed QueryOption (C: Contains, E: Equals, SW:Starts With, EW:Ends With, ENC: Equals No Case),
    ''' Ref_Sale_Pay_CD match against a string.
    ''' This method is used to circumvent having to import DataqueryOps in UI layer.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then

            ' Same dispatch as SetWhere_Payment_Name_TX. String.Empty means EQUALS, and an unknown
            ' code adds nothing.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub

    ''' <summary>
    ''' INList
    ''' Ref_Sale_Pay_CD IN List of string. 
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Ref_Sale_Pay_CD"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull
    ''' Ref_Sale_Pay_CD IsNull.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' IsNotNull
    ''' Ref_Sale_Pay_CD IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region "Store_ID"

    ''' <summary>
    ''' Equals
    ''' Store_ID Equals number.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (IsNumeric(value)) Then
                ' Zero means "no filter", so store 0 can't be selected through this method.
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater Than
    ''' Store_ID GreaterThan number.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (IsNumeric(value)) Then
                ' Zero is accepted here, and the text is passed without CDec.
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' INList
    ''' Store_ID IN List of numbers. 
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and items are not checked for
        ' being numbers.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Store_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull
    ''' Store_ID IsNull.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' IsNotNull
    ''' Store_ID IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region "Reg_Num_NR"

    ''' <summary>
    ''' Equals
    ''' Reg_Num_NR Equals number.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (IsNumeric(value)) Then
                ' Zero means "no filter", so register 0 can't be selected through this method.
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater Than
    ''' Reg_Num_NR GreaterThan number.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (IsNumeric(value)) Then
                ' Zero is accepted here, and the text is passed without CDec.
                m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' INList
    ''' Reg_Num_NR IN List of numbers. 
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Reg_Num_NR"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull
    ''' Reg_Num_NR IsNull.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' IsNotNull
    ''' Reg_Num_NR IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region

#Region "Users_UserID"

    ''' <summary>
    ''' Equals
    ''' Users_UserID Equals number.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (IsNumeric(value)) Then
                ' Zero means "no filter", so user ID 0 can't be selected through this method.
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater Than
    ''' Users_UserID GreaterThan number.
    ''' Used by the Business Layer
    ''' </summary>
    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If (IsNumeric(value)) Then
                ' Zero is accepted here, and the text is passed without CDec.
                m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", DataqueryOps.GREATERTHAN)
            End If
        End If
    End Sub

    ''' <summary>
    ''' INList
    ''' Users_UserID IN List of numbers. 
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IN_List(values As List(Of String))
        ' values must not be Nothing. An empty list adds nothing, and items are passed as strings.
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            qc.colname = "Users_UserID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull
    ''' Users_UserID IsNull.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IsNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' IsNotNull
    ''' Users_UserID IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub

#End Region
#End Region

End Class
