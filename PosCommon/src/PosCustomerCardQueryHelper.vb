' Builds the filter conditions for a customer-card lookup. Each SetWhere_ method checks its input
' and, if it passes, adds one condition to the m_DataQuery object inherited from BaseQueryHelper.
' Numeric key columns, text columns and date columns each have their own checks and their own set
' of operators. A caller creates the helper, which sets the default sort column, then calls any
' number of SetWhere_ methods. A null, blank or unparseable input adds nothing, so optional search
' fields can be passed straight in without checking them first.
Imports GalriVik
''' <summary>
''' Every method here writes only to the inherited m_DataQuery and OrderBy and returns nothing, so
''' the only result of a filter call is what it adds to that shared query object.
''' </summary>
Public Class PosCustomerCardQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' 預設的OrderBy 欄位
    ''' </summary>
    Sub New()
        ' The default sort column is set here in the constructor, so a caller that wants a
        ' different order must set OrderBy after New.
        MyBase.OrderBy = "CUST_CARD_ID"
    End Sub
#Region "Properties"
    '/* SQL Properties 
    '/* Primary Key -- Cust_Card_ID int
    '/* Parent FK   -- Cust_ID int
    '/* FK -- Ref_Customer_Card_CD varchar(15)
    '/* Creat_DT datetime
    '/* Creat_BY varchar(15)
    '/* Mod_DT datetime
    '/* Mod_BY varchar(15)
    '/* Activ_YN varchar(1)
#End Region

    ''' <summary>
    ''' A value of 0 counts as "no filter" here, so a form field holding zero does not restrict the
    ''' results.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_Equals(ByVal value As String)
        ' The AndAlso chain stops at the first failing test. For "abc", IsNumeric fails, so the
        ' numeric comparison with 0 is never tried and cannot throw. "  " fails the Trim test, "0"
        ' fails the last test, and "12" passes all four.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso value <> 0 Then
            ' CDec turns the checked text into a Decimal, so "12" and "12.0" give the same value,
            ' 12D, under the "Decimal" type tag.
            m_DataQuery.AddCriteria("Cust_Card_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, this one has no zero test, so "0" is accepted and adds a "greater
    ''' than 0" condition.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The value is passed on as the original string under the "Decimal" tag; it is not
            ' converted with CDec as the Equals form does.
            m_DataQuery.AddCriteria("Cust_Card_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and has no guard, so every call adds an IsNull condition on Cust_Card_ID.
    ''' </summary>
    Public Sub SetWhere_Cust_Card_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_Card_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '/* 註標欄位 Cust_Card_ID

    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' Same checks as the card-ID equality: null, blank, non-numeric and zero input are all
        ' skipped, and the rest is converted with CDec.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' As with the card-ID version, zero is allowed here and the value is passed on as a string,
    ''' not converted.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Adds its condition on every call, with no input check.
    ''' </summary>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    '/* 欄位 Cust_ID


    Public Sub SetWhere_Card_TX_Equals(ByVal value As String)
        ' The Trim call is used only to reject blank input. The value itself is passed untrimmed,
        ' so " A " is matched with its spaces.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' The partial-match operators (Contains, StartsWith, EndsWith) are always passed a
            ' trailing True argument; the exact-match Equals call above is not.
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The only difference from SetWhere_Card_TX_Equals is the trailing True passed to AddCriteria;
    ''' the operator is the same.
    ''' </summary>
    Public Sub SetWhere_Card_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code: C, E or empty, SW, EW, or ENC. Any other code, such
    ''' as "X", adds no condition. A blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Card_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds its condition on every call; the empty string is simply what is passed as the value for
    ''' this operator.
    ''' </summary>
    Public Sub SetWhere_Card_TX_IsNull()
        m_DataQuery.AddCriteria("Card_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '/* 欄位 Card_TX


    Public Sub SetWhere_Card_Name_TX_Equals(ByVal value As String)
        ' Card_Name_TX uses the same blank-input rule as Card_TX: whitespace-only input is
        ' skipped, and anything else is passed untrimmed.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Works like SetWhere_Card_TX. For example, ("Ann", "SW") adds a StartsWith condition with the
    ''' True flag, ("Ann", "E") adds a plain equality, and ("Ann", "sw") matches none of the codes
    ''' exactly and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Has no guard, so it adds a condition on every call.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '/* 欄位 Card_Name_TX


    Public Sub SetWhere_Ref_Customer_Card_CD_Equals(ByVal value As String)
        ' The reference card code follows the same text rules as the other string columns: null or
        ' whitespace-only input is ignored.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_Card_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_Card_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_Card_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Customer_Card_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes and the same order of checks as the other text dispatchers. An
    ''' empty or Nothing option gives the unflagged exact match.
    ''' </summary>
    Public Sub SetWhere_Ref_Customer_Card_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Customer_Card_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    Public Sub SetWhere_Ref_Customer_Card_CD_IsNull()
        ' Adds its condition on every call.
        m_DataQuery.AddCriteria("Ref_Customer_Card_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '/* 欄位 Ref_Customer_Card_CD
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate checks the text before CDate converts it, so unparseable text such as "n/a" is
        ' skipped instead of throwing. TruncDate is not set here, unlike the DateTrunc and Range
        ' methods.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' 日期一定要輸入字串(淺藍色字串)   ,因為日期通常只查詢整天的資料所有會省略時間部分
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' The two-argument form always passes True, so callers who want the time of day kept must
        ' call the three-argument overload with False.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <remarks>當Trunc Datefield 時濾需用 oracle to_date function , sql server convert function</remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' The start value decides everything: if it is blank, nothing is added even when a valid
        ' end value is given.
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' IsDate returns False for Nothing, so a missing end value is sent to the single-date
            ' branch below instead of causing an error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Instead of AddCriteria, this fills the object returned by NewQueryCriteria field
                ' by field, which lets it set both an end value and the TruncDate flag.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    '// 註: Str Field Length 需為 7 ,才會 Trunc date
                    '// 註: String Type ,OP=between , Endvalue 帶值 , 會自動 Trunc 日期
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' Reached when the start is a valid date but the end is missing or not a date. For
                ' example, a valid start with an end of "" gives an equality condition on the
                ' start date, using the same truncation flag.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the same condition as SetWhere_Creat_DT_Range with a valid start and a blank end: an
    ''' equality on the date with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With

        End If

    End Sub

    ''' <summary>
    ''' Takes a DateTime rather than text, so there is nothing to parse and no guard. A default
    ''' DateTime value passes through unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' Adds its condition on every call, with no input.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    '/* 欄位 Creat_DT


    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' The creator column follows the same string rules as Card_TX, with the untrimmed value
        ' passed on.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes and the fall-through for unknown codes are the same as in SetWhere_Card_TX; for
    ''' example, ("adm", "C") adds a flagged Contains condition.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds its condition on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '/* 欄位 Creat_BY
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Mirrors SetWhere_Creat_DT_Equals for Mod_DT: the text is checked with IsDate, converted
        ' with CDate, and no truncation is requested.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' 日期一定要輸入字串(淺藍色字串)   ,因為日期通常只查詢整天的資料所有會省略時間部分
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        ' Like the Creat_DT version, this defaults to truncating the date.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <remarks>當Trunc Datefield 時濾需用 oracle to_date function , sql server convert function</remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' A blank start adds nothing, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso String.IsNullOrEmpty(StartValue.Trim) = False Then
            ' Both ends must parse for a Between condition. If only the start parses, the method
            ' falls back to the equality branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    '// 註: Str Field Length 需為 7 ,才會 Trunc date
                    '// 註: String Type ,OP=between , Endvalue 帶值 , 會自動 Trunc 日期
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' The start date is used alone here with the caller's truncation flag. Unlike the
                ' Between branch, this one also sets DataType to "DateTime".
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the Creat_DT version: an equality condition on Mod_DT with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With

        End If

    End Sub

    ''' <summary>
    ''' Takes no text and has no guard, so every call adds a greater-than condition on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    '/* 欄位 Mod_DT


    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' The modifier column follows the same blank-input and untrimmed-value rules as the other
        ' text columns.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code dispatch as the other string columns: "EW" adds a flagged EndsWith condition, and
    ''' a code outside the list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds its condition on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '/* 欄位 Mod_BY


    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Activ_YN is filtered as a string like the other text columns; its value is passed on
        ' without any check against a fixed set of letters.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other string columns. For example, ("Y", "") adds an unflagged equality
    ''' and ("Y", "ENC") adds the flagged one.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an IsNull condition on Activ_YN on every call, with no input.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    '/* 欄位 Activ_YN
End Class
