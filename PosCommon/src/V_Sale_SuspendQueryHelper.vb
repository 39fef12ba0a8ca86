''' <summary>
''' Each SetWhere_ method adds at most one condition on one column of the held-sale view to the
''' query kept by the base class. Several calls add several conditions. Numeric and date filters
''' take text, so a blank or unparsable search field adds nothing instead of throwing. The
''' Date-typed GreaterThan and LessThan methods and the IsNull and IsNotNull methods always add
''' their condition.
''' </summary>
Public Class V_Sale_SuspendQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Sale_ID"
    ''' <summary>
    ''' Sale_ID ColumnConst 
    ''' </summary>
    Const ColumnAlias_Sale_ID As System.String = "Sale_ID"


    ''' <summary>
    ''' Return records where Sale_ID column is equal to value.
    ''' </summary> 
    ''' <param name="value">Sale_ID value.</param>

    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero is treated like a blank value and adds no condition, so Sale_ID 0 cannot be
            ' found here, though IN_List accepts "0". "12.0" becomes 12D. IsNumeric also
            ' accepts text such as "1E30", which passes the zero test and then throws
            ' OverflowException in CDec because Decimal cannot hold it.
            m_DataQuery.AddCriteria(ColumnAlias_Sale_ID, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Sale_ID is greater than value.
    ''' </summary>
    ''' <param name="value">Sale_ID value.</param>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text goes on unconverted, with "Decimal" as its type name, and zero is kept.
            ' GreaterThan "0" therefore adds a condition, while Equals "0" adds none. Trim
            ' only decides blankness, so the untrimmed text is what is passed.
            m_DataQuery.AddCriteria(ColumnAlias_Sale_ID, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Sale_ID values are included in values passed.
    ''' </summary>
    ''' <param name="values">Sale_ID values.</param>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' This criterion comes from DataQuery.NewQueryCriteria rather than AddCriteria.
            ' Only column, operator and list are set on it, with no DataType.
            qc.colname = ColumnAlias_Sale_ID
            qc.op = GalriVik.DataqueryOps.InQuery
            ' List entries are not trimmed or checked: blanks, zeros and non-numeric text go
            ' in as given. A Nothing list throws NullReferenceException at the Count test; an
            ' empty list adds nothing.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where Sale_ID is NULL.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNull()
        ' IsNull has no operand, so the value argument is an empty string; the condition is
        ' always added.
        m_DataQuery.AddCriteria(ColumnAlias_Sale_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Sale_ID is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNotNull()
        ' Always added, even when IsNull was already added for Sale_ID.
        m_DataQuery.AddCriteria(ColumnAlias_Sale_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Store_ID"
    ''' <summary>
    ''' Store_ID ColumnConst 
    ''' </summary>
    Const ColumnAlias_Store_ID As System.String = "Store_ID"


    ''' <summary>
    ''' Return records where Store_ID column is equal to value.
    ''' </summary> 
    ''' <param name="value">Store_ID value.</param>

    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero counts as blank, so Store_ID 0 is reachable only through IN_List. An
            ' IsNumeric value too large for Decimal throws OverflowException in CDec.
            m_DataQuery.AddCriteria(ColumnAlias_Store_ID, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Store_ID is greater than value.
    ''' </summary>
    ''' <param name="value">Store_ID value.</param>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Passed as the raw text with type "Decimal"; zero is accepted here but not by
            ' Equals.
            m_DataQuery.AddCriteria(ColumnAlias_Store_ID, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Store_ID values are included in values passed.
    ''' </summary>
    ''' <param name="values">Store_ID values.</param>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Built through NewQueryCriteria with only column, operator and list set.
            qc.colname = ColumnAlias_Store_ID
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries go in unchecked; a Nothing list throws at the Count test, an empty one
            ' adds nothing.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where Store_ID is NULL.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        ' Always added; the empty string only fills the unused value argument.
        m_DataQuery.AddCriteria(ColumnAlias_Store_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Store_ID is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNotNull()
        ' Always added, whether or not IsNull was added for Store_ID.
        m_DataQuery.AddCriteria(ColumnAlias_Store_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Reg_Num_NR"
    ''' <summary>
    ''' Reg_Num_NR ColumnConst 
    ''' </summary>
    Const ColumnAlias_Reg_Num_NR As System.String = "Reg_Num_NR"


    ''' <summary>
    ''' Return records where Reg_Num_NR column is equal to value.
    ''' </summary> 
    ''' <param name="value">Reg_Num_NR value.</param>

    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A zero register number is treated as blank and adds nothing; CDec can throw
            ' OverflowException for IsNumeric text beyond the Decimal range.
            m_DataQuery.AddCriteria(ColumnAlias_Reg_Num_NR, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Reg_Num_NR is greater than value.
    ''' </summary>
    ''' <param name="value">Reg_Num_NR value.</param>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Raw text with type "Decimal"; unlike Equals, zero is kept.
            m_DataQuery.AddCriteria(ColumnAlias_Reg_Num_NR, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Reg_Num_NR values are included in values passed.
    ''' </summary>
    ''' <param name="values">Reg_Num_NR values.</param>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Only column, operator and list are set on this criterion.
            qc.colname = ColumnAlias_Reg_Num_NR
            qc.op = GalriVik.DataqueryOps.InQuery
            ' No checks on entries; a Nothing list throws, an empty list adds nothing.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where Reg_Num_NR is NULL.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        ' Always added for Reg_Num_NR.
        m_DataQuery.AddCriteria(ColumnAlias_Reg_Num_NR, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Reg_Num_NR is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Reg_Num_NR, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "User_ID"
    ''' <summary>
    ''' User_ID ColumnConst 
    ''' </summary>
    Const ColumnAlias_User_ID As System.String = "User_ID"


    ''' <summary>
    ''' Return records where User_ID column is equal to value.
    ''' </summary> 
    ''' <param name="value">User_ID value.</param>

    Public Sub SetWhere_User_ID_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero is dropped as blank, so User_ID 0 cannot be matched through Equals; IN_List
            ' accepts it.
            m_DataQuery.AddCriteria(ColumnAlias_User_ID, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where User_ID is greater than value.
    ''' </summary>
    ''' <param name="value">User_ID value.</param>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The string is passed as is, untrimmed, with type "Decimal".
            m_DataQuery.AddCriteria(ColumnAlias_User_ID, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where User_ID values are included in values passed.
    ''' </summary>
    ''' <param name="values">User_ID values.</param>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Criterion from NewQueryCriteria, with no DataType set.
            qc.colname = ColumnAlias_User_ID
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws at the Count test.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where User_ID is NULL.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        ' Always added; no input to check.
        m_DataQuery.AddCriteria(ColumnAlias_User_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where User_ID is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_User_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "POS_Sale_NR"
    ''' <summary>
    ''' POS_Sale_NR ColumnConst 
    ''' </summary>
    Const ColumnAlias_POS_Sale_NR As System.String = "POS_Sale_NR"


    ''' <summary>
    ''' Return records where POS_Sale_NR column is equal to value.
    ''' </summary> 
    ''' <param name="value">POS_Sale_NR value.</param>

    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero is dropped as blank. "7.0" becomes 7D, and IsNumeric text beyond the
            ' Decimal range throws in CDec.
            m_DataQuery.AddCriteria(ColumnAlias_POS_Sale_NR, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where POS_Sale_NR is greater than value.
    ''' </summary>
    ''' <param name="value">POS_Sale_NR value.</param>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Raw text with type "Decimal"; zero is accepted.
            m_DataQuery.AddCriteria(ColumnAlias_POS_Sale_NR, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where POS_Sale_NR values are included in values passed.
    ''' </summary>
    ''' <param name="values">POS_Sale_NR values.</param>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Only column, operator and list are set.
            qc.colname = ColumnAlias_POS_Sale_NR
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws, an empty list adds nothing.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where POS_Sale_NR is NULL.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        ' Always added for POS_Sale_NR.
        m_DataQuery.AddCriteria(ColumnAlias_POS_Sale_NR, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where POS_Sale_NR is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_POS_Sale_NR, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Trans_DT"
    ''' <summary>
    ''' Trans_DT ColumnConst 
    ''' </summary>
    Const ColumnAlias_Trans_DT As System.String = "Trans_DT"


    ''' <summary>
    ''' Return records where Trans_DT column is equal to value.
    ''' </summary> 
    ''' <param name="value">Trans_DT value.</param>

    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' IsDate and CDate read the text by the current culture, so day/month text can
            ' resolve to a different date on another locale. TruncDate is not set here, unlike
            ' DateTrunc and the Range overloads.
            m_DataQuery.AddCriteria(ColumnAlias_Trans_DT, CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Return records where Trans_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Trans_DT start value.</param>
    ''' <param name="EndValue">Trans_DT end value.</param>

    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always asks for the date part only by passing True for
        ' TruncDateField.
        Me.SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Return records where Trans_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Trans_DT start value.</param>
    ''' <param name="EndValue">Trans_DT end value.</param>
    ''' <param name="TruncDateField">TruncDateField indicator for extracted part of date only, default to true.</param>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'Make sure Value is present
        If Not (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then Return

        ' StartValue was already required to be non-blank. If both ends parse, a Between
        ' condition is built. If only the start parses, the next branch turns it into an
        ' Equals on the start. If the start does not parse, nothing is added even when the end
        ' does. IsDate gives False for a Nothing or blank EndValue, so those reach the
        ' fallback without error.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Trans_DT
            ' The two ends are used in the order given; a start later than the end is not
            ' swapped.
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' A blank or unparsable end makes the range a single-value Equals on the start,
            ' and TruncDateField is still honoured. Range(x, "", True) therefore adds the same
            ' condition as DateTrunc(x).
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Trans_DT
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Trans_DT (extracted date only) column is equal to value.
    ''' </summary>
    ''' <param name="value">Trans_DT value.</param>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        'Make sure Value is present
        If Not (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then Return

        ' Blank or unparsable text adds nothing; a parsed value gets Equals with TruncDate on
        ' and DataType "DateTime".
        If (IsDate(value)) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Trans_DT
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            ' TruncDate is forced on here, whatever the Range overloads would pass, so this
            ' asks for a date-only comparison.
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Trans_DT is greater than to value.
    ''' </summary>
    ''' <param name="value">Trans_DT value.</param>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As Date)
        ' The Date parameter has no blank state: a default Date is Date.MinValue and still
        ' adds a GreaterThan condition, where the string-based methods would skip blank input.
        m_DataQuery.AddCriteria(ColumnAlias_Trans_DT, value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    '''  Return records where Trans_DT is less than to value.
    ''' </summary>
    ''' <param name="value">Trans_DT value.</param>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As Date)
        ' A default Date here is Date.MinValue and still adds a LessThan condition; nothing is
        ' skipped.
        m_DataQuery.AddCriteria(ColumnAlias_Trans_DT, value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    '''  Return records where Trans_DT is NULL.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNull()
        ' IsNull has no operand, so the value argument is an empty string. The condition is
        ' always added.
        m_DataQuery.AddCriteria(ColumnAlias_Trans_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Trans_DT is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_IsNotNull()
        ' Always added, even when IsNull was already added for this column.
        m_DataQuery.AddCriteria(ColumnAlias_Trans_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Sale_DT"
    ''' <summary>
    ''' Sale_DT ColumnConst 
    ''' </summary>
    Const ColumnAlias_Sale_DT As System.String = "Sale_DT"


    ''' <summary>
    ''' Return records where Sale_DT column is equal to value.
    ''' </summary> 
    ''' <param name="value">Sale_DT value.</param>

    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' The text is read by the current culture; TruncDate is not set here, unlike
            ' DateTrunc.
            m_DataQuery.AddCriteria(ColumnAlias_Sale_DT, CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Return records where Sale_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Sale_DT start value.</param>
    ''' <param name="EndValue">Sale_DT end value.</param>

    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passes True, so this overload always asks for the date part only.
        Me.SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Return records where Sale_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Sale_DT start value.</param>
    ''' <param name="EndValue">Sale_DT end value.</param>
    ''' <param name="TruncDateField">TruncDateField indicator for extracted part of date only, default to true.</param>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'Make sure Value is present
        If Not (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then Return

        ' A non-blank start is required. Both ends parsing gives Between; only the start
        ' parsing gives Equals below; an unparsable start adds nothing. The ends are not
        ' reordered.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Sale_DT
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' An end that is blank, Nothing or unparsable reduces the range to an Equals on
            ' the start, keeping TruncDateField.
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Sale_DT
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Sale_DT (extracted date only) column is equal to value.
    ''' </summary>
    ''' <param name="value">Sale_DT value.</param>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        'Make sure Value is present
        If Not (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then Return

        ' Equals with TruncDate forced on, the same condition as Range(value, "", True);
        ' unparsable text adds nothing.
        If (IsDate(value)) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Sale_DT
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Sale_DT is greater than to value.
    ''' </summary>
    ''' <param name="value">Sale_DT value.</param>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
        ' Date.MinValue, the default Date, still adds this condition.
        m_DataQuery.AddCriteria(ColumnAlias_Sale_DT, value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    '''  Return records where Sale_DT is less than to value.
    ''' </summary>
    ''' <param name="value">Sale_DT value.</param>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
        ' No blank check is possible on a Date; Date.MinValue still adds a LessThan condition.
        m_DataQuery.AddCriteria(ColumnAlias_Sale_DT, value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    '''  Return records where Sale_DT is NULL.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        ' Always added; the empty string is only the value argument.
        m_DataQuery.AddCriteria(ColumnAlias_Sale_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Sale_DT is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Sale_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Void_YN"
    ''' <summary>
    ''' Void_YN ColumnConst 
    ''' </summary>
    Const ColumnAlias_Void_YN As System.String = "Void_YN"


    ''' <summary>
    ''' Return records where Void_YN column is equal to value.
    ''' </summary>
    ''' <param name="value">Void_YN value.</param>

    Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Void_YN contains value.
    ''' </summary>
    ''' <param name="value">Void_YN value.</param>
    Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Void_YN starts with value.
    ''' </summary>
    ''' <param name="value">Void_YN value.</param>
    Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Void_YN ends with value.
    ''' </summary>
    ''' <param name="value">Void_YN value.</param>

    Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Void_YN column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Void_YN value.</param>

    Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Void_YN column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Void_YN value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' QueryOption codes are "C" contains, "E" or empty exact, "SW" starts with, "EW"
            ' ends with and "ENC" equals regardless of case. Every branch except "E" passes
            ' the trailing True that EqualsNoCase uses to ignore case. Any other code adds
            ' nothing. A Nothing QueryOption equals String.Empty under VB string comparison,
            ' so it takes the "E" branch.
            If QueryOption = "C" Then
                ' The untrimmed value is what gets matched; Trim above only decides whether it
                ' is blank.
                m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact match without the trailing case flag, the same call
                ' SetWhere_Void_YN_Equals makes.
                m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' Only upper-case codes are compared here; "SW" and "EW" each differ from "E"
                ' by a prefix letter, so the full string must match.
                m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' An empty QueryOption is already caught by the "E" test above, so only "ENC"
                ' reaches this branch.
                m_DataQuery.AddCriteria(ColumnAlias_Void_YN, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Void_YN values are included in values passed.
    ''' </summary>
    ''' <param name="values">Void_YN values.</param>
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' The string list is sent as given, with no DataType and no ignore-case flag, so
            ' entries must match the stored case and spacing.
            qc.colname = ColumnAlias_Void_YN
            qc.op = GalriVik.DataqueryOps.InQuery
            ' A Nothing list throws NullReferenceException at the Count test; an empty list
            ' adds nothing.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Void_YN is NULL.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNull()
        ' Always added; IsNull ignores the empty string given as value.
        m_DataQuery.AddCriteria(ColumnAlias_Void_YN, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Void_YN is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Void_YN_IsNotNull()
        ' Always added, even when IsNull was added for Void_YN.
        m_DataQuery.AddCriteria(ColumnAlias_Void_YN, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Total_NR"
    ''' <summary>
    ''' Total_NR ColumnConst 
    ''' </summary>
    Const ColumnAlias_Total_NR As System.String = "Total_NR"


    ''' <summary>
    ''' Return records where Total_NR column is equal to value.
    ''' </summary> 
    ''' <param name="value">Total_NR value.</param>

    Public Sub SetWhere_Total_NR_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A total of exactly 0 counts as blank and adds nothing; IN_List with "0" reaches
            ' those rows. "-3" is kept because only zero is dropped, and "12.50" becomes
            ' 12.5D.
            m_DataQuery.AddCriteria(ColumnAlias_Total_NR, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Total_NR is greater than value.
    ''' </summary>
    ''' <param name="value">Total_NR value.</param>
    Public Sub SetWhere_Total_NR_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text is passed unconverted. GreaterThan "0" leaves out zero and negative
            ' totals, and a negative bound such as "-5" is accepted because IsNumeric allows a
            ' sign.
            m_DataQuery.AddCriteria(ColumnAlias_Total_NR, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Total_NR values are included in values passed.
    ''' </summary>
    ''' <param name="values">Total_NR values.</param>
    Public Sub SetWhere_Total_NR_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Criterion built through NewQueryCriteria with column, operator and list only.
            qc.colname = ColumnAlias_Total_NR
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not checked, so "0" and non-numeric text are passed as given; a
            ' Nothing list throws at the Count test.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where Total_NR is NULL.
    ''' </summary>
    Public Sub SetWhere_Total_NR_IsNull()
        ' Always added; the empty string value plays no part in IsNull.
        m_DataQuery.AddCriteria(ColumnAlias_Total_NR, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Total_NR is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Total_NR_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Total_NR, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Trans_Complete_DT"
    ''' <summary>
    ''' Trans_Complete_DT ColumnConst 
    ''' </summary>
    Const ColumnAlias_Trans_Complete_DT As System.String = "Trans_Complete_DT"


    ''' <summary>
    ''' Return records where Trans_Complete_DT column is equal to value.
    ''' </summary> 
    ''' <param name="value">Trans_Complete_DT value.</param>

    Public Sub SetWhere_Trans_Complete_DT_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Parsed by the current culture; TruncDate is not set, so this is not the
            ' date-only match DateTrunc asks for.
            m_DataQuery.AddCriteria(ColumnAlias_Trans_Complete_DT, CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Return records where Trans_Complete_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Trans_Complete_DT start value.</param>
    ''' <param name="EndValue">Trans_Complete_DT end value.</param>

    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Always asks for date-only comparison by passing True.
        Me.SetWhere_Trans_Complete_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Return records where Trans_Complete_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Trans_Complete_DT start value.</param>
    ''' <param name="EndValue">Trans_Complete_DT end value.</param>
    ''' <param name="TruncDateField">TruncDateField indicator for extracted part of date only, default to true.</param>
    Public Sub SetWhere_Trans_Complete_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'Make sure Value is present
        If Not (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then Return

        ' Start must be non-blank and parse, or nothing is added. An unparsable end falls to
        ' the Equals branch, and a start later than the end is kept as given.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Trans_Complete_DT
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Equals on the start only, still using TruncDateField; reached when the end is
            ' blank or not a date.
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Trans_Complete_DT
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Trans_Complete_DT (extracted date only) column is equal to value.
    ''' </summary>
    ''' <param name="value">Trans_Complete_DT value.</param>
    Public Sub SetWhere_Trans_Complete_DT_DateTrunc(ByVal value As String)
        'Make sure Value is present
        If Not (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then Return

        ' TruncDate is forced on; blank or unparsable text adds nothing.
        If (IsDate(value)) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Trans_Complete_DT
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Trans_Complete_DT is greater than to value.
    ''' </summary>
    ''' <param name="value">Trans_Complete_DT value.</param>
    Public Sub SetWhere_Trans_Complete_DT_GreaterThan(ByVal value As Date)
        ' A default Date is Date.MinValue and still adds a condition.
        m_DataQuery.AddCriteria(ColumnAlias_Trans_Complete_DT, value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    '''  Return records where Trans_Complete_DT is less than to value.
    ''' </summary>
    ''' <param name="value">Trans_Complete_DT value.</param>
    Public Sub SetWhere_Trans_Complete_DT_LessThan(ByVal value As Date)
        ' Date.MinValue still adds a LessThan condition; nothing is skipped.
        m_DataQuery.AddCriteria(ColumnAlias_Trans_Complete_DT, value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    '''  Return records where Trans_Complete_DT is NULL.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_IsNull()
        ' Always added for Trans_Complete_DT.
        m_DataQuery.AddCriteria(ColumnAlias_Trans_Complete_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Trans_Complete_DT is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Trans_Complete_DT_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Trans_Complete_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Trans_UID"
    ''' <summary>
    ''' Trans_UID ColumnConst 
    ''' </summary>
    Const ColumnAlias_Trans_UID As System.String = "Trans_UID"


    ''' <summary>
    ''' Return records where Trans_UID column is equal to value.
    ''' </summary>
    ''' <param name="value">Trans_UID value.</param>

    Public Sub SetWhere_Trans_UID_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Trans_UID contains value.
    ''' </summary>
    ''' <param name="value">Trans_UID value.</param>
    Public Sub SetWhere_Trans_UID_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Trans_UID starts with value.
    ''' </summary>
    ''' <param name="value">Trans_UID value.</param>
    Public Sub SetWhere_Trans_UID_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Trans_UID ends with value.
    ''' </summary>
    ''' <param name="value">Trans_UID value.</param>

    Public Sub SetWhere_Trans_UID_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Trans_UID column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Trans_UID value.</param>

    Public Sub SetWhere_Trans_UID_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Trans_UID column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Trans_UID value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Trans_UID(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes "C", "E" or empty, "SW", "EW" and "ENC" are compared exactly; any other
            ' code adds nothing, and a Nothing option counts as empty.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The "E" path is the only one without the trailing case flag.
                m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Empty QueryOption never gets here because the "E" test above takes it; only
                ' "ENC" does.
                m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Trans_UID values are included in values passed.
    ''' </summary>
    ''' <param name="values">Trans_UID values.</param>
    Public Sub SetWhere_Trans_UID_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Built through NewQueryCriteria without DataType or case flag.
            qc.colname = ColumnAlias_Trans_UID
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not trimmed; a Nothing list throws at the Count test, an empty list
            ' adds nothing.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Trans_UID is NULL.
    ''' </summary>
    Public Sub SetWhere_Trans_UID_IsNull()
        ' Always added; IsNull needs no operand.
        m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Trans_UID is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Trans_UID_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Trans_UID, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_BY"
    ''' <summary>
    ''' Creat_BY ColumnConst 
    ''' </summary>
    Const ColumnAlias_Creat_BY As System.String = "Creat_BY"


    ''' <summary>
    ''' Return records where Creat_BY column is equal to value.
    ''' </summary>
    ''' <param name="value">Creat_BY value.</param>

    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Creat_BY contains value.
    ''' </summary>
    ''' <param name="value">Creat_BY value.</param>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Creat_BY starts with value.
    ''' </summary>
    ''' <param name="value">Creat_BY value.</param>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Creat_BY ends with value.
    ''' </summary>
    ''' <param name="value">Creat_BY value.</param>

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Creat_BY column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Creat_BY value.</param>

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Creat_BY column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Creat_BY value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes are compared exactly and an unknown code adds nothing; Nothing compares
            ' equal to String.Empty and so means "E".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact match without the case flag, like SetWhere_Creat_BY_Equals.
                m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Empty is taken by the "E" test first, so this branch runs only for "ENC".
                m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Creat_BY values are included in values passed.
    ''' </summary>
    ''' <param name="values">Creat_BY values.</param>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Only column, operator and list are set; no case flag.
            qc.colname = ColumnAlias_Creat_BY
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Unchecked entries; a Nothing list throws, an empty one adds nothing.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Creat_BY is NULL.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' Always added for Creat_BY.
        m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Creat_BY is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Creat_BY, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Creat_DT"
    ''' <summary>
    ''' Creat_DT ColumnConst 
    ''' </summary>
    Const ColumnAlias_Creat_DT As System.String = "Creat_DT"


    ''' <summary>
    ''' Return records where Creat_DT column is equal to value.
    ''' </summary> 
    ''' <param name="value">Creat_DT value.</param>

    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Culture-dependent parse; no TruncDate, unlike DateTrunc.
            m_DataQuery.AddCriteria(ColumnAlias_Creat_DT, CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Return records where Creat_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Creat_DT start value.</param>
    ''' <param name="EndValue">Creat_DT end value.</param>

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always passes True for TruncDateField.
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Return records where Creat_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Creat_DT start value.</param>
    ''' <param name="EndValue">Creat_DT end value.</param>
    ''' <param name="TruncDateField">TruncDateField indicator for extracted part of date only, default to true.</param>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'Make sure Value is present
        If Not (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then Return

        ' The start must be non-blank and parse. Both ends parsing gives Between; otherwise an
        ' Equals on the start follows. The ends are not swapped.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Creat_DT
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' A blank or unparsable end reduces the range to an Equals on the start, keeping
            ' TruncDateField.
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Creat_DT
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Creat_DT (extracted date only) column is equal to value.
    ''' </summary>
    ''' <param name="value">Creat_DT value.</param>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        'Make sure Value is present
        If Not (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then Return

        ' TruncDate is forced on; same condition as Range(value, "", True).
        If (IsDate(value)) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Creat_DT
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Creat_DT is greater than to value.
    ''' </summary>
    ''' <param name="value">Creat_DT value.</param>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' Date.MinValue still adds this condition.
        m_DataQuery.AddCriteria(ColumnAlias_Creat_DT, value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    '''  Return records where Creat_DT is less than to value.
    ''' </summary>
    ''' <param name="value">Creat_DT value.</param>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Date.MinValue still adds a LessThan condition.
        m_DataQuery.AddCriteria(ColumnAlias_Creat_DT, value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    '''  Return records where Creat_DT is NULL.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' Always added; the empty string is not compared.
        m_DataQuery.AddCriteria(ColumnAlias_Creat_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Creat_DT is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Creat_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Mod_BY"
    ''' <summary>
    ''' Mod_BY ColumnConst 
    ''' </summary>
    Const ColumnAlias_Mod_BY As System.String = "Mod_BY"


    ''' <summary>
    ''' Return records where Mod_BY column is equal to value.
    ''' </summary>
    ''' <param name="value">Mod_BY value.</param>

    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Mod_BY contains value.
    ''' </summary>
    ''' <param name="value">Mod_BY value.</param>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Mod_BY starts with value.
    ''' </summary>
    ''' <param name="value">Mod_BY value.</param>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Mod_BY ends with value.
    ''' </summary>
    ''' <param name="value">Mod_BY value.</param>

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Mod_BY column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Mod_BY value.</param>

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Mod_BY column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Mod_BY value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "C", "E" or empty, "SW", "EW" and "ENC" are the only codes acted on; Nothing
            ' behaves as empty.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The only branch without the trailing case flag.
                m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC"; empty was already taken by the "E" test.
                m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Mod_BY values are included in values passed.
    ''' </summary>
    ''' <param name="values">Mod_BY values.</param>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Criterion has no DataType or case flag set.
            qc.colname = ColumnAlias_Mod_BY
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not trimmed or checked; a Nothing list throws.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Mod_BY is NULL.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        ' Always added for Mod_BY.
        m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Mod_BY is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Mod_BY, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Mod_DT"
    ''' <summary>
    ''' Mod_DT ColumnConst 
    ''' </summary>
    Const ColumnAlias_Mod_DT As System.String = "Mod_DT"


    ''' <summary>
    ''' Return records where Mod_DT column is equal to value.
    ''' </summary> 
    ''' <param name="value">Mod_DT value.</param>

    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Parsed by the current culture; TruncDate is not set here.
            m_DataQuery.AddCriteria(ColumnAlias_Mod_DT, CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Return records where Mod_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Mod_DT start value.</param>
    ''' <param name="EndValue">Mod_DT end value.</param>

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Always passes True for TruncDateField.
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Return records where Mod_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Mod_DT start value.</param>
    ''' <param name="EndValue">Mod_DT end value.</param>
    ''' <param name="TruncDateField">TruncDateField indicator for extracted part of date only, default to true.</param>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'Make sure Value is present
        If Not (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then Return

        ' Nothing is added unless the start parses. An unparsable end drops to the Equals
        ' branch, and the ends are not reordered.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Mod_DT
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' Start-only Equals, with TruncDateField kept.
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Mod_DT
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Mod_DT (extracted date only) column is equal to value.
    ''' </summary>
    ''' <param name="value">Mod_DT value.</param>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        'Make sure Value is present
        If Not (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then Return

        ' Forces TruncDate on; unparsable text adds nothing.
        If (IsDate(value)) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Mod_DT
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Mod_DT is greater than to value.
    ''' </summary>
    ''' <param name="value">Mod_DT value.</param>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' Date.MinValue, the default Date, still adds a condition.
        m_DataQuery.AddCriteria(ColumnAlias_Mod_DT, value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    '''  Return records where Mod_DT is less than to value.
    ''' </summary>
    ''' <param name="value">Mod_DT value.</param>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' Date.MinValue still adds a LessThan condition.
        m_DataQuery.AddCriteria(ColumnAlias_Mod_DT, value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    '''  Return records where Mod_DT is NULL.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Always added for Mod_DT.
        m_DataQuery.AddCriteria(ColumnAlias_Mod_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Mod_DT is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Mod_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Activ_YN"
    ''' <summary>
    ''' Activ_YN ColumnConst 
    ''' </summary>
    Const ColumnAlias_Activ_YN As System.String = "Activ_YN"


    ''' <summary>
    ''' Return records where Activ_YN column is equal to value.
    ''' </summary>
    ''' <param name="value">Activ_YN value.</param>

    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Activ_YN contains value.
    ''' </summary>
    ''' <param name="value">Activ_YN value.</param>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Activ_YN starts with value.
    ''' </summary>
    ''' <param name="value">Activ_YN value.</param>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Activ_YN ends with value.
    ''' </summary>
    ''' <param name="value">Activ_YN value.</param>

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Activ_YN column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Activ_YN value.</param>

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Activ_YN column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Activ_YN value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes are matched exactly; an unknown code adds nothing and Nothing counts as
            ' empty, meaning "E".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact match without the case flag.
                m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Runs only for "ENC"; empty is already handled by the "E" test.
                m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Activ_YN values are included in values passed.
    ''' </summary>
    ''' <param name="values">Activ_YN values.</param>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' No DataType or case flag is set on this criterion.
            qc.colname = ColumnAlias_Activ_YN
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws at the Count test, an empty list adds
            ' nothing.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Activ_YN is NULL.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' Always added for Activ_YN.
        m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Activ_YN is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Activ_YN, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Invoice_ID"
    ''' <summary>
    ''' Invoice_ID ColumnConst 
    ''' </summary>
    Const ColumnAlias_Invoice_ID As System.String = "Invoice_ID"


    ''' <summary>
    ''' Return records where Invoice_ID column is equal to value.
    ''' </summary> 
    ''' <param name="value">Invoice_ID value.</param>

    Public Sub SetWhere_Invoice_ID_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero counts as blank, so Invoice_ID 0 is reachable only through IN_List. CDec
            ' throws OverflowException for IsNumeric text beyond the Decimal range.
            m_DataQuery.AddCriteria(ColumnAlias_Invoice_ID, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Invoice_ID is greater than value.
    ''' </summary>
    ''' <param name="value">Invoice_ID value.</param>
    Public Sub SetWhere_Invoice_ID_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Raw, untrimmed text with type "Decimal"; zero is accepted.
            m_DataQuery.AddCriteria(ColumnAlias_Invoice_ID, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Invoice_ID values are included in values passed.
    ''' </summary>
    ''' <param name="values">Invoice_ID values.</param>
    Public Sub SetWhere_Invoice_ID_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Only column, operator and list are set.
            qc.colname = ColumnAlias_Invoice_ID
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws, an empty list adds nothing.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where Invoice_ID is NULL.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNull()
        ' Always added for Invoice_ID.
        m_DataQuery.AddCriteria(ColumnAlias_Invoice_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Invoice_ID is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Invoice_ID_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Invoice_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Cust_Info_TX"
    ''' <summary>
    ''' Cust_Info_TX ColumnConst 
    ''' </summary>
    Const ColumnAlias_Cust_Info_TX As System.String = "Cust_Info_TX"


    ''' <summary>
    ''' Return records where Cust_Info_TX column is equal to value.
    ''' </summary>
    ''' <param name="value">Cust_Info_TX value.</param>

    Public Sub SetWhere_Cust_Info_TX_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Cust_Info_TX contains value.
    ''' </summary>
    ''' <param name="value">Cust_Info_TX value.</param>
    Public Sub SetWhere_Cust_Info_TX_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Cust_Info_TX starts with value.
    ''' </summary>
    ''' <param name="value">Cust_Info_TX value.</param>
    Public Sub SetWhere_Cust_Info_TX_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Cust_Info_TX ends with value.
    ''' </summary>
    ''' <param name="value">Cust_Info_TX value.</param>

    Public Sub SetWhere_Cust_Info_TX_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Cust_Info_TX column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Cust_Info_TX value.</param>

    Public Sub SetWhere_Cust_Info_TX_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Cust_Info_TX column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Cust_Info_TX value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Cust_Info_TX(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes "C", "E" or empty, "SW", "EW" and "ENC" are acted on; any other adds
            ' nothing, and Nothing behaves as empty.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact match without the case flag.
                m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches here because empty is caught by the "E" test.
                m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Cust_Info_TX values are included in values passed.
    ''' </summary>
    ''' <param name="values">Cust_Info_TX values.</param>
    Public Sub SetWhere_Cust_Info_TX_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' No DataType or case flag is set.
            qc.colname = ColumnAlias_Cust_Info_TX
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are used as given; a Nothing list throws.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Cust_Info_TX is NULL.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_IsNull()
        ' Always added for Cust_Info_TX.
        m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Cust_Info_TX is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Cust_Info_TX_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Cust_Info_TX, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "ItemNum"
    ''' <summary>
    ''' ItemNum ColumnConst 
    ''' </summary>
    Const ColumnAlias_ItemNum As System.String = "ItemNum"


    ''' <summary>
    ''' Return records where ItemNum column is equal to value.
    ''' </summary> 
    ''' <param name="value">ItemNum value.</param>

    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero is dropped as blank; "5.0" becomes 5D. IsNumeric text beyond the Decimal
            ' range throws in CDec.
            m_DataQuery.AddCriteria(ColumnAlias_ItemNum, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where ItemNum is greater than value.
    ''' </summary>
    ''' <param name="value">ItemNum value.</param>
    Public Sub SetWhere_ItemNum_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Passed as raw text with type "Decimal"; zero is kept.
            m_DataQuery.AddCriteria(ColumnAlias_ItemNum, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where ItemNum values are included in values passed.
    ''' </summary>
    ''' <param name="values">ItemNum values.</param>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Only column, operator and list are set.
            qc.colname = ColumnAlias_ItemNum
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws at the Count test.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where ItemNum is NULL.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNull()
        ' Always added for ItemNum.
        m_DataQuery.AddCriteria(ColumnAlias_ItemNum, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where ItemNum is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_ItemNum, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Order_No"
    ''' <summary>
    ''' Order_No ColumnConst 
    ''' </summary>
    Const ColumnAlias_Order_No As System.String = "Order_No"


    ''' <summary>
    ''' Return records where Order_No column is equal to value.
    ''' </summary>
    ''' <param name="value">Order_No value.</param>

    Public Sub SetWhere_Order_No_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Order_No contains value.
    ''' </summary>
    ''' <param name="value">Order_No value.</param>
    Public Sub SetWhere_Order_No_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Order_No starts with value.
    ''' </summary>
    ''' <param name="value">Order_No value.</param>
    Public Sub SetWhere_Order_No_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Order_No ends with value.
    ''' </summary>
    ''' <param name="value">Order_No value.</param>

    Public Sub SetWhere_Order_No_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Order_No column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Order_No value.</param>

    Public Sub SetWhere_Order_No_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Order_No column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Order_No value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Order_No(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Unknown codes add nothing; a Nothing QueryOption equals String.Empty and takes
            ' the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The only branch sent without the trailing case flag.
                m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches here; empty is handled by "E".
                m_DataQuery.AddCriteria(ColumnAlias_Order_No, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Order_No values are included in values passed.
    ''' </summary>
    ''' <param name="values">Order_No values.</param>
    Public Sub SetWhere_Order_No_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Criterion carries no DataType or case flag.
            qc.colname = ColumnAlias_Order_No
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not trimmed; a Nothing list throws, an empty list adds nothing.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Order_No is NULL.
    ''' </summary>
    Public Sub SetWhere_Order_No_IsNull()
        ' Always added for Order_No.
        m_DataQuery.AddCriteria(ColumnAlias_Order_No, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Order_No is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Order_No_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Order_No, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "ItemTotal"
    ''' <summary>
    ''' ItemTotal ColumnConst 
    ''' </summary>
    Const ColumnAlias_ItemTotal As System.String = "ItemTotal"


    ''' <summary>
    ''' Return records where ItemTotal column is equal to value.
    ''' </summary> 
    ''' <param name="value">ItemTotal value.</param>

    Public Sub SetWhere_ItemTotal_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' An item total of exactly 0 is treated as blank and adds nothing; "-2.5" is kept
            ' and becomes -2.5D.
            m_DataQuery.AddCriteria(ColumnAlias_ItemTotal, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where ItemTotal is greater than value.
    ''' </summary>
    ''' <param name="value">ItemTotal value.</param>
    Public Sub SetWhere_ItemTotal_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Raw text with type "Decimal". GreaterThan "0" leaves out zero and negative
            ' totals.
            m_DataQuery.AddCriteria(ColumnAlias_ItemTotal, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where ItemTotal values are included in values passed.
    ''' </summary>
    ''' <param name="values">ItemTotal values.</param>
    Public Sub SetWhere_ItemTotal_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Only column, operator and list are set.
            qc.colname = ColumnAlias_ItemTotal
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked, so "0" works here though Equals drops it; a Nothing list
            ' throws.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where ItemTotal is NULL.
    ''' </summary>
    Public Sub SetWhere_ItemTotal_IsNull()
        ' Always added for ItemTotal.
        m_DataQuery.AddCriteria(ColumnAlias_ItemTotal, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where ItemTotal is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_ItemTotal_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_ItemTotal, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "SaleTotal"
    ''' <summary>
    ''' SaleTotal ColumnConst 
    ''' </summary>
    Const ColumnAlias_SaleTotal As System.String = "SaleTotal"


    ''' <summary>
    ''' Return records where SaleTotal column is equal to value.
    ''' </summary> 
    ''' <param name="value">SaleTotal value.</param>

    Public Sub SetWhere_SaleTotal_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' A sale total of 0 adds no condition through Equals, so IN_List with "0" is the
            ' way to reach it. "19.90" becomes 19.9D.
            m_DataQuery.AddCriteria(ColumnAlias_SaleTotal, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where SaleTotal is greater than value.
    ''' </summary>
    ''' <param name="value">SaleTotal value.</param>
    Public Sub SetWhere_SaleTotal_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Raw text with type "Decimal"; negative bounds pass IsNumeric and are kept.
            m_DataQuery.AddCriteria(ColumnAlias_SaleTotal, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where SaleTotal values are included in values passed.
    ''' </summary>
    ''' <param name="values">SaleTotal values.</param>
    Public Sub SetWhere_SaleTotal_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Built with column, operator and list only.
            qc.colname = ColumnAlias_SaleTotal
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws at the Count test.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where SaleTotal is NULL.
    ''' </summary>
    Public Sub SetWhere_SaleTotal_IsNull()
        ' Always added for SaleTotal.
        m_DataQuery.AddCriteria(ColumnAlias_SaleTotal, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where SaleTotal is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_SaleTotal_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_SaleTotal, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Users_UserID"
    ''' <summary>
    ''' Users_UserID ColumnConst 
    ''' </summary>
    Const ColumnAlias_Users_UserID As System.String = "Users_UserID"


    ''' <summary>
    ''' Return records where Users_UserID column is equal to value.
    ''' </summary> 
    ''' <param name="value">Users_UserID value.</param>

    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero is dropped as blank; CDec throws for IsNumeric text beyond the Decimal
            ' range.
            m_DataQuery.AddCriteria(ColumnAlias_Users_UserID, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Users_UserID is greater than value.
    ''' </summary>
    ''' <param name="value">Users_UserID value.</param>
    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Raw text with type "Decimal"; zero is kept.
            m_DataQuery.AddCriteria(ColumnAlias_Users_UserID, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Users_UserID values are included in values passed.
    ''' </summary>
    ''' <param name="values">Users_UserID values.</param>
    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Only column, operator and list are set.
            qc.colname = ColumnAlias_Users_UserID
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws, an empty list adds nothing.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where Users_UserID is NULL.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IsNull()
        ' Always added for Users_UserID.
        m_DataQuery.AddCriteria(ColumnAlias_Users_UserID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Users_UserID is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Users_UserID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Cust_ID"
    ''' <summary>
    ''' Cust_ID ColumnConst 
    ''' </summary>
    Const Vschema_ColumnAlias_Cust_ID As System.String = "Cust_ID"


    ''' <summary>
    ''' Return records where Cust_ID column is equal to value.
    ''' </summary> 
    ''' <param name="value">Cust_ID value.</param>

    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero is dropped as blank, so Cust_ID 0 is reachable only through IN_List.
            m_DataQuery.AddCriteria(Vschema_ColumnAlias_Cust_ID, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Cust_ID is greater than value.
    ''' </summary>
    ''' <param name="value">Cust_ID value.</param>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Raw, untrimmed text with type "Decimal".
            m_DataQuery.AddCriteria(Vschema_ColumnAlias_Cust_ID, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where Cust_ID values are included in values passed.
    ''' </summary>
    ''' <param name="values">Cust_ID values.</param>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' No DataType is set on this criterion.
            qc.colname = Vschema_ColumnAlias_Cust_ID
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where Cust_ID is NULL.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        ' Always added for Cust_ID.
        m_DataQuery.AddCriteria(Vschema_ColumnAlias_Cust_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Cust_ID is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria(Vschema_ColumnAlias_Cust_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Card_No_TX"
    ''' <summary>
    ''' Card_No_TX ColumnConst 
    ''' </summary>
    Const Vschema_ColumnAlias_Card_No_TX As System.String = "Card_No_TX"


    ''' <summary>
    ''' Return records where Card_No_TX column is equal to value.
    ''' </summary>
    ''' <param name="value">Card_No_TX value.</param>

    Public Sub SetWhere_Card_No_TX_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Card_No_TX contains value.
    ''' </summary>
    ''' <param name="value">Card_No_TX value.</param>
    Public Sub SetWhere_Card_No_TX_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Card_No_TX starts with value.
    ''' </summary>
    ''' <param name="value">Card_No_TX value.</param>
    Public Sub SetWhere_Card_No_TX_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Card_No_TX ends with value.
    ''' </summary>
    ''' <param name="value">Card_No_TX value.</param>

    Public Sub SetWhere_Card_No_TX_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Card_No_TX column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Card_No_TX value.</param>

    Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Card_No_TX column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Card_No_TX value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Card_No_TX(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes are compared exactly; an unknown code adds nothing and Nothing acts as
            ' "E".
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact match without the trailing case flag.
                m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only for "ENC"; empty was taken by the "E" test.
                m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Card_No_TX values are included in values passed.
    ''' </summary>
    ''' <param name="values">Card_No_TX values.</param>
    Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' No DataType or case flag is set.
            qc.colname = Vschema_ColumnAlias_Card_No_TX
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are used as given; a Nothing list throws at the Count test.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Card_No_TX is NULL.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IsNull()
        ' Always added for Card_No_TX.
        m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Card_No_TX is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IsNotNull()
        m_DataQuery.AddCriteria(Vschema_ColumnAlias_Card_No_TX, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "FullName"
    ''' <summary>
    ''' FullName ColumnConst 
    ''' </summary>
    Const ColumnAlias_FullName As System.String = "FullName"


    ''' <summary>
    ''' Return records where FullName column is equal to value.
    ''' </summary>
    ''' <param name="value">FullName value.</param>

    Public Sub SetWhere_FullName_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where FullName contains value.
    ''' </summary>
    ''' <param name="value">FullName value.</param>
    Public Sub SetWhere_FullName_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where FullName starts with value.
    ''' </summary>
    ''' <param name="value">FullName value.</param>
    Public Sub SetWhere_FullName_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where FullName ends with value.
    ''' </summary>
    ''' <param name="value">FullName value.</param>

    Public Sub SetWhere_FullName_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where FullName column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">FullName value.</param>

    Public Sub SetWhere_FullName_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where FullName column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">FullName value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_FullName(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' "C", "E" or empty, "SW", "EW" and "ENC" are acted on; any other code adds
            ' nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' The only branch without the case flag.
                m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" gets here; empty is handled by "E".
                m_DataQuery.AddCriteria(ColumnAlias_FullName, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where FullName values are included in values passed.
    ''' </summary>
    ''' <param name="values">FullName values.</param>
    Public Sub SetWhere_FullName_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Criterion has no DataType or case flag.
            qc.colname = ColumnAlias_FullName
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not trimmed or checked; a Nothing list throws.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where FullName is NULL.
    ''' </summary>
    Public Sub SetWhere_FullName_IsNull()
        ' Always added for FullName.
        m_DataQuery.AddCriteria(ColumnAlias_FullName, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where FullName is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_FullName_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_FullName, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Sale_Sts_CD"
    ''' <summary>
    ''' Sale_Sts_CD ColumnConst 
    ''' </summary>
    Const ColumnAlias_Sale_Sts_CD As System.String = "Sale_Sts_CD"


    ''' <summary>
    ''' Return records where Sale_Sts_CD column is equal to value.
    ''' </summary>
    ''' <param name="value">Sale_Sts_CD value.</param>

    Public Sub SetWhere_Sale_Sts_CD_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Sale_Sts_CD contains value.
    ''' </summary>
    ''' <param name="value">Sale_Sts_CD value.</param>
    Public Sub SetWhere_Sale_Sts_CD_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Sale_Sts_CD starts with value.
    ''' </summary>
    ''' <param name="value">Sale_Sts_CD value.</param>
    Public Sub SetWhere_Sale_Sts_CD_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Sale_Sts_CD ends with value.
    ''' </summary>
    ''' <param name="value">Sale_Sts_CD value.</param>

    Public Sub SetWhere_Sale_Sts_CD_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Sale_Sts_CD column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Sale_Sts_CD value.</param>

    Public Sub SetWhere_Sale_Sts_CD_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Sale_Sts_CD column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Sale_Sts_CD value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Sale_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes are matched exactly; Nothing counts as empty and selects the exact-match
            ' branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact match without the case flag.
                m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches here because empty is caught by "E".
                m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Sale_Sts_CD values are included in values passed.
    ''' </summary>
    ''' <param name="values">Sale_Sts_CD values.</param>
    Public Sub SetWhere_Sale_Sts_CD_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Only column, operator and list are set.
            qc.colname = ColumnAlias_Sale_Sts_CD
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws, an empty list adds nothing.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Sale_Sts_CD is NULL.
    ''' </summary>
    Public Sub SetWhere_Sale_Sts_CD_IsNull()
        ' Always added for Sale_Sts_CD.
        m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Sale_Sts_CD is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Sale_Sts_CD_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Sale_Sts_CD, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Paid_DT"
    ''' <summary>
    ''' Paid_DT ColumnConst 
    ''' </summary>
    Const ColumnAlias_Paid_DT As System.String = "Paid_DT"


    ''' <summary>
    ''' Return records where Paid_DT column is equal to value.
    ''' </summary> 
    ''' <param name="value">Paid_DT value.</param>

    Public Sub SetWhere_Paid_DT_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            ' Parsed by the current culture; no TruncDate is set here.
            m_DataQuery.AddCriteria(ColumnAlias_Paid_DT, CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Return records where Paid_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Paid_DT start value.</param>
    ''' <param name="EndValue">Paid_DT end value.</param>

    Public Sub SetWhere_Paid_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Always passes True for TruncDateField.
        Me.SetWhere_Paid_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Return records where Paid_DT column is between StartValue and EndValue.
    ''' </summary>
    ''' <param name="StartValue">Paid_DT start value.</param>
    ''' <param name="EndValue">Paid_DT end value.</param>
    ''' <param name="TruncDateField">TruncDateField indicator for extracted part of date only, default to true.</param>
    Public Sub SetWhere_Paid_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        'Make sure Value is present
        If Not (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim())) Then Return

        ' Requires a start that parses. Both ends parsing gives Between, otherwise an Equals
        ' on the start follows. The ends are not reordered.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Paid_DT
            qc.value = CDate(StartValue)
            qc.Endvalue = CDate(EndValue)
            qc.op = GalriVik.DataqueryOps.Between
            qc.TruncDate = TruncDateField
        ElseIf IsDate(StartValue) Then
            ' A blank or unparsable end makes this an Equals on the start, keeping
            ' TruncDateField.
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Paid_DT
            qc.value = CDate(StartValue)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = TruncDateField
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Paid_DT (extracted date only) column is equal to value.
    ''' </summary>
    ''' <param name="value">Paid_DT value.</param>
    Public Sub SetWhere_Paid_DT_DateTrunc(ByVal value As String)
        'Make sure Value is present
        If Not (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim())) Then Return

        ' TruncDate is forced on, matching Range(value, "", True).
        If (IsDate(value)) Then
            Dim qc As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            qc.colname = ColumnAlias_Paid_DT
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    '''  Return records where Paid_DT is greater than to value.
    ''' </summary>
    ''' <param name="value">Paid_DT value.</param>
    Public Sub SetWhere_Paid_DT_GreaterThan(ByVal value As Date)
        ' Date.MinValue still adds this condition.
        m_DataQuery.AddCriteria(ColumnAlias_Paid_DT, value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    '''  Return records where Paid_DT is less than to value.
    ''' </summary>
    ''' <param name="value">Paid_DT value.</param>
    Public Sub SetWhere_Paid_DT_LessThan(ByVal value As Date)
        ' Date.MinValue still adds a LessThan condition.
        m_DataQuery.AddCriteria(ColumnAlias_Paid_DT, value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    '''  Return records where Paid_DT is NULL.
    ''' </summary>
    Public Sub SetWhere_Paid_DT_IsNull()
        ' Always added for Paid_DT.
        m_DataQuery.AddCriteria(ColumnAlias_Paid_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where Paid_DT is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Paid_DT_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Paid_DT, String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "StoreName"
    ''' <summary>
    ''' StoreName ColumnConst 
    ''' </summary>
    Const ColumnAlias_StoreName As System.String = "StoreName"


    ''' <summary>
    ''' Return records where StoreName column is equal to value.
    ''' </summary> 
    ''' <param name="value">StoreName value.</param>

    Public Sub SetWhere_StoreName_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' StoreName is filtered as a Decimal with the same numeric checks as the ID
            ' columns. Text that fails IsNumeric, such as a letter-based name, adds nothing,
            ' and zero is dropped as blank.
            m_DataQuery.AddCriteria(ColumnAlias_StoreName, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where StoreName is greater than value.
    ''' </summary>
    ''' <param name="value">StoreName value.</param>
    Public Sub SetWhere_StoreName_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Only text that passes IsNumeric is passed on, unconverted, with "Decimal" as its
            ' type name.
            m_DataQuery.AddCriteria(ColumnAlias_StoreName, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where StoreName values are included in values passed.
    ''' </summary>
    ''' <param name="values">StoreName values.</param>
    Public Sub SetWhere_StoreName_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' List entries for StoreName are not checked against the numeric rule the Equals
            ' and GreaterThan methods apply.
            qc.colname = ColumnAlias_StoreName
            qc.op = GalriVik.DataqueryOps.InQuery
            ' A Nothing list throws at the Count test; an empty list adds nothing.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where StoreName is NULL.
    ''' </summary>
    Public Sub SetWhere_StoreName_IsNull()
        ' Always added, typed "Decimal" like the other StoreName conditions.
        m_DataQuery.AddCriteria(ColumnAlias_StoreName, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where StoreName is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_StoreName_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_StoreName, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "ResumeSale_ID"
    ''' <summary>
    ''' ResumeSale_ID ColumnConst 
    ''' </summary>
    Const ColumnAlias_ResumeSale_ID As System.String = "ResumeSale_ID"


    ''' <summary>
    ''' Return records where ResumeSale_ID column is equal to value.
    ''' </summary> 
    ''' <param name="value">ResumeSale_ID value.</param>

    Public Sub SetWhere_ResumeSale_ID_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Zero counts as blank, so ResumeSale_ID 0 cannot be matched through Equals;
            ' IN_List accepts it.
            m_DataQuery.AddCriteria(ColumnAlias_ResumeSale_ID, CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    '''  Return records where ResumeSale_ID is greater than value.
    ''' </summary>
    ''' <param name="value">ResumeSale_ID value.</param>
    Public Sub SetWhere_ResumeSale_ID_GreaterThan(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Raw text with type "Decimal"; zero is kept.
            m_DataQuery.AddCriteria(ColumnAlias_ResumeSale_ID, value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    '''  Return records where ResumeSale_ID values are included in values passed.
    ''' </summary>
    ''' <param name="values">ResumeSale_ID values.</param>
    Public Sub SetWhere_ResumeSale_ID_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' Only column, operator and list are set.
            qc.colname = ColumnAlias_ResumeSale_ID
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries unchecked; a Nothing list throws at the Count test.
            qc.StaticInValues = values
        End If
    End Sub


    ''' <summary>
    '''  Return records where ResumeSale_ID is NULL.
    ''' </summary>
    Public Sub SetWhere_ResumeSale_ID_IsNull()
        ' Always added for ResumeSale_ID.
        m_DataQuery.AddCriteria(ColumnAlias_ResumeSale_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    '''  Return records where ResumeSale_ID is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_ResumeSale_ID_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_ResumeSale_ID, String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region "Store_Number_TX"
    ''' <summary>
    ''' Store_Number_TX ColumnConst 
    ''' </summary>
    Const ColumnAlias_Store_Number_TX As System.String = "Store_Number_TX"


    ''' <summary>
    ''' Return records where Store_Number_TX column is equal to value.
    ''' </summary>
    ''' <param name="value">Store_Number_TX value.</param>

    Public Sub SetWhere_Store_Number_TX_Equals(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Return records where Store_Number_TX contains value.
    ''' </summary>
    ''' <param name="value">Store_Number_TX value.</param>
    Public Sub SetWhere_Store_Number_TX_Contains(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps.Contains, True)
    End Sub

    '''<Summary>
    '''Return records where Store_Number_TX starts with value.
    ''' </summary>
    ''' <param name="value">Store_Number_TX value.</param>
    Public Sub SetWhere_Store_Number_TX_StartsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Store_Number_TX ends with value.
    ''' </summary>
    ''' <param name="value">Store_Number_TX value.</param>

    Public Sub SetWhere_Store_Number_TX_EndsWith(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Return records where Store_Number_TX column is equal to value regardless of case.
    ''' </summary>
    ''' <param name="value">Store_Number_TX value.</param>

    Public Sub SetWhere_Store_Number_TX_EqualsNoCase(ByVal value As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then _
            m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Return records where Store_Number_TX column is based on the QueryOption and value.
    ''' </summary>
    ''' <param name="value">Store_Number_TX value.</param>
    ''' <param name="QueryOption">QueryOption value.</param>

    Public Sub SetWhere_Store_Number_TX(ByVal value As String, ByVal QueryOption As String)
        'Make sure Value is present
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Codes are compared exactly; an unknown code adds nothing, and Nothing behaves as
            ' empty.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Exact match without the case flag.
                m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch; empty is taken by "E".
                m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Return records where Store_Number_TX values are included in values passed.
    ''' </summary>
    ''' <param name="values">Store_Number_TX values.</param>
    Public Sub SetWhere_Store_Number_TX_IN_List(ByVal values As List(Of String))
        'Make sure Values contains valid values
        If (values.Count > 0) Then
            'add InList condition
            Dim qc As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria
            ' No DataType or case flag is set.
            qc.colname = ColumnAlias_Store_Number_TX
            qc.op = GalriVik.DataqueryOps.InQuery
            ' Entries are used as given; a Nothing list throws, an empty list adds nothing.
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Return records where Store_Number_TX is NULL.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IsNull()
        ' Always added for Store_Number_TX.
        m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Return records where Store_Number_TX is NOT NULL.
    ''' </summary>
    Public Sub SetWhere_Store_Number_TX_IsNotNull()
        m_DataQuery.AddCriteria(ColumnAlias_Store_Number_TX, String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
