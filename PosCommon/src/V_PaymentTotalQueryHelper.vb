' Adds filter criteria for the payment total columns to the query object that the BaseQueryHelper
' base class holds. Each SetWhere method checks its input and then adds at most one criterion, so
' a blank, null or unparsable value leaves the query unchanged and callers can pass form values
' straight in. Criteria build up in the order the methods are called. Most methods go through
' AddCriteria on m_DataQuery. The IN-list, date-range and date-truncation methods instead fill in
' a criterion from NewQueryCriteria one field at a time. The IN-list methods reach it through the
' DataQuery property, and the date methods through m_DataQuery.
Imports GalriVik

''' <summary>
''' Each column gets the same group of methods, chosen by its type. Text columns get match variants
''' and a QueryOption dispatcher, numeric columns get Equals, GreaterThan and IN, and the date
''' column gets exact, range and bound filters. Every column also gets IsNull and IsNotNull.
''' </summary>
Public Class V_PaymentTotalQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The only difference from EqualsNoCase is that this call leaves off the trailing True
    ''' argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_pymt_name_tx_Equals(ByVal value As String)
        ' Trim is used only to reject values that are all whitespace. The untrimmed value is what
        ' gets stored, so " Cash " is matched with its spaces. And has to be AndAlso here, because
        ' a plain And would call Trim on a null value and throw.
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument. Only the plain Equals forms leave it off.
    ''' </summary>
    Public Sub SetWhere_pymt_name_tx_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_pymt_name_tx_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_pymt_name_tx_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This is the same call as SetWhere_pymt_name_tx_Equals, plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_pymt_name_tx_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' QueryOption selects the match kind. "C" gives Contains, "E" gives Equals, "SW" gives
    ''' StartsWith, "EW" gives EndsWith and "ENC" gives Equals with True. Any other code adds
    ''' nothing. An empty option takes the "E" branch because that test comes first. A null option
    ''' does the same, since VB's = treats Nothing as equal to String.Empty.
    ''' </summary>
    Public Shadows Sub SetWhere_pymt_name_tx(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("pymt_name_tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' If values is Nothing, reading Count throws. An empty list adds nothing. This criterion gets
    ''' a column, an operator and the list, but no value or DataType.
    ''' </summary>
    Public Sub SetWhere_pymt_name_tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim NewCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            NewCriteria.colname = "pymt_name_tx"
            NewCriteria.op = DataqueryOps.InQuery
            NewCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_pymt_name_tx_IsNull()
        ' IsNull needs no argument, so String.Empty goes in the value slot. The "String" type
        ' matches the type given to this column's other criteria.
        m_DataQuery.AddCriteria("pymt_name_tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_pymt_name_tx_IsNotNull()
        m_DataQuery.AddCriteria("pymt_name_tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero counts as no filter. "0" and "0.00" pass IsNumeric but fail the CDbl check, so nothing
    ''' is added. "12.5" adds Amount_NR = 12.5 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Amount_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this allows zero, so "0" adds Amount_NR &gt; 0. The value is passed as the
    ''' original string, not converted with CDec, though the type is still marked "Decimal".
    ''' </summary>
    Public Sub SetWhere_Amount_NR_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Amount_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' The amount strings go into the list as they are. They are not checked with IsNumeric or
    ''' converted, so whatever the criterion does with StaticInValues gets the raw text.
    ''' </summary>
    Public Sub SetWhere_Amount_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim NewCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            NewCriteria.colname = "Amount_NR"
            NewCriteria.op = DataqueryOps.InQuery
            NewCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Amount_NR_IsNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amount_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amount_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' CDate keeps any time part, and TruncDate is not set. Compare SetWhere_Pay_DT_DateTrunc,
    ''' which sets TruncDate to True.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This overload passes TruncDateField as True, so the criterion is built with TruncDate set.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A valid StartValue is required, or nothing is added. If EndValue is also a date, a Between
    ''' criterion is built. If EndValue is blank, null or unparsable, IsDate returns False and the
    ''' filter falls back to Equals on StartValue alone. For example, a start date with an empty end
    ''' adds Pay_DT = start.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not (StartValue Is Nothing)) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If (IsDate(StartValue)) AndAlso (IsDate(EndValue)) Then
                Dim NewCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                NewCriteria.colname = "Pay_DT"
                NewCriteria.value = CDate(StartValue)
                NewCriteria.Endvalue = CDate(EndValue)
                ' The Between branch sets no DataType. Only the single-date branch below sets
                ' DataType to "DateTime".
                NewCriteria.op = DataqueryOps.Between
                NewCriteria.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim NewCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                NewCriteria.colname = "Pay_DT"
                NewCriteria.value = CDate(StartValue)
                NewCriteria.op = DataqueryOps._Equals
                NewCriteria.TruncDate = TruncDateField
                NewCriteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' This gives the same criterion as the single-date branch of SetWhere_Pay_DT_Range, with
    ''' TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsDate(value)) Then
            Dim NewCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            NewCriteria.colname = "Pay_DT"
            NewCriteria.value = CDate(value)
            NewCriteria.op = DataqueryOps._Equals
            NewCriteria.TruncDate = True
            NewCriteria.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' The DateTime parameter cannot be null or unparsable, so this method does no checks. It
    ''' always adds one criterion, and so does LessThan. Calling both gives a range with open ends,
    ''' without the TruncDate handling that the Range methods set.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Pay_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Pay_DT_IsNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Pay_DT_IsNotNull()
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Ref_Sale_Pay_CD methods follow the same pattern as the pymt_name_tx methods.
    ''' Whitespace-only input is skipped, and every method except plain Equals passes True as the
    ''' fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' This uses the same option codes and order as SetWhere_pymt_name_tx. An empty or null
    ''' QueryOption gives plain Equals, and an unknown code adds nothing.
    ''' </summary>
    Public Shadows Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = String.Empty)) Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Because Count is read without a null check, a null list throws. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim NewCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            NewCriteria.colname = "Ref_Sale_Pay_CD"
            NewCriteria.op = DataqueryOps.InQuery
            NewCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A Store_ID of zero is treated as unset and adds nothing. Any other numeric string is
    ''' converted with CDec and matched exactly.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here, so "0" filters on Store_ID &gt; 0. The value goes through as the
    ''' original string.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim NewCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            NewCriteria.colname = "Store_ID"
            NewCriteria.op = DataqueryOps.InQuery
            NewCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Reg_Num_NR Equals follows the same rule as the other numeric Equals methods: "0" is skipped,
    ''' and "3" adds Reg_Num_NR = 3 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim NewCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            NewCriteria.colname = "Reg_Num_NR"
            NewCriteria.op = DataqueryOps.InQuery
            NewCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "0" adds no Users_UserID filter, so an Equals criterion cannot select rows where the user id
    ''' is zero. To select those rows, use SetWhere_Users_UserID_IN_List with "0".
    ''' </summary>
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub

    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim NewCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            NewCriteria.colname = "Users_UserID"
            NewCriteria.op = DataqueryOps.InQuery
            NewCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Users_UserID_IsNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Users_UserID_IsNotNull()
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sale_ID Equals skips zero and converts other numeric strings with CDec. IsNumeric runs
    ''' before CDbl, so a value like "abc" never reaches CDbl and cannot throw there.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub

    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim NewCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            NewCriteria.colname = "Sale_ID"
            NewCriteria.op = DataqueryOps.InQuery
            NewCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A GiftCardSold value of "0" adds no criterion at all. Any non-zero numeric value adds an
    ''' Equals criterion.
    ''' </summary>
    Public Sub SetWhere_GiftCardSold_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("GiftCardSold", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub

    Public Sub SetWhere_GiftCardSold_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("GiftCardSold", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_GiftCardSold_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim NewCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            NewCriteria.colname = "GiftCardSold"
            NewCriteria.op = DataqueryOps.InQuery
            NewCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_GiftCardSold_IsNull()
        m_DataQuery.AddCriteria("GiftCardSold", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_GiftCardSold_IsNotNull()
        m_DataQuery.AddCriteria("GiftCardSold", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero is likewise skipped for HousePymt, so HousePymt = 0 cannot be requested through this
    ''' method.
    ''' </summary>
    Public Sub SetWhere_HousePymt_Equals(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("HousePymt", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub

    ''' <summary>
    ''' Here "0" is accepted and adds HousePymt &gt; 0.
    ''' </summary>
    Public Sub SetWhere_HousePymt_GreaterThan(ByVal value As String)
        If (Not (value Is Nothing)) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("HousePymt", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_HousePymt_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim NewCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            NewCriteria.colname = "HousePymt"
            NewCriteria.op = DataqueryOps.InQuery
            NewCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_HousePymt_IsNull()
        m_DataQuery.AddCriteria("HousePymt", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Like the other IsNull and IsNotNull methods, this takes no input and always adds a
    ''' criterion. Calling it twice adds the same criterion twice.
    ''' </summary>
    Public Sub SetWhere_HousePymt_IsNotNull()
        m_DataQuery.AddCriteria("HousePymt", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

End Class
