' Builds the filter for a query over price rows by turning loose string input into criteria on the
' inherited m_DataQuery object, one column at a time. Each SetWhere_ method checks its input and
' converts it to match the column's type tag, which is "Decimal", "String" or "DateTime". It then
' appends a criterion, either through AddCriteria or by filling the entry that NewQueryCriteria
' returns. Blank or unparseable input is ignored, so callers can pass raw form fields without
' checking them first. The methods share no state except m_DataQuery and need no particular call
' order. Each call that passes its guard adds one more condition.
#Region "System Imports"
Imports System
Imports GalriVik
#End Region

''' <summary>
''' The class has no fields of its own. Every criterion goes into m_DataQuery, which this class
''' reads but never assigns, so all the query state lives in BaseQueryHelper.
''' </summary>
Public Class LocalPriceQueryHelper
    Inherits BaseQueryHelper


#Region "Constructors"
    ''' <summary>
    ''' The constructor is empty and does not create m_DataQuery. That object must already exist
    ''' through BaseQueryHelper before any SetWhere_ call, or the call fails with a null reference.
    ''' </summary>
    Public Sub New()
    End Sub
#End Region ' Constructors

#Region "Query"


#Region "Price_ID where Clause generation method"
    ''' <summary>
    ''' Adds an exact Decimal match only when value is non-blank, numeric and non-zero. For example,
    ''' "42" becomes Price_ID equal to 42D, while "0", "abc", "   " and Nothing add nothing, so a
    ''' zero id cannot be searched for through this method.
    ''' </summary>
    Public Sub SetWhere_Price_ID_Equals(ByVal value As String)
        ' The Is Nothing test must come first because AndAlso stops at the first False, and
        ' value.Trim on Nothing would throw. IsNumeric must likewise run before CDbl, since CDbl
        ' throws InvalidCastException on text such as "abc".
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            ' CDec turns the string into a Decimal, so the criterion carries a number that matches
            ' the "Decimal" type tag rather than text.
            m_DataQuery.AddCriteria("Price_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Unlike _Equals, this guard lets zero and negative numbers through, so "0" gives Price_ID
    ''' greater than 0 and "-1" is accepted. The value is passed on as the original string, without
    ''' CDec.
    ''' </summary>
    Public Sub SetWhere_Price_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Price_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub


    ''' <summary>
    ''' Takes no input and adds the ISNULL criterion on every call, with no guard.
    ''' </summary>
    Public Sub SetWhere_Price_ID_IsNull()
        m_DataQuery.AddCriteria("Price_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Amnt_NR where Clause generation method"
    ''' <summary>
    ''' String columns are guarded only against null and blank text. Trim is used just for the test,
    ''' so "   " is skipped, but " A1" is passed with its leading space intact.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The trailing True is passed for every pattern operator in these groups. It is also the only
    ''' thing that sets EqualsNoCase apart from Equals on the same column.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as Equals. Only the STARTSWITH operator and the trailing True differ.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Same guard as Equals. Only the ENDSWITH operator and the trailing True differ.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical to SetWhere_Amnt_NR_Equals except for the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a short code: "C" is contains, "E" or empty is equals without the
    ''' flag, "SW" is starts-with, "EW" is ends-with, and "ENC" is equals with the flag. A value
    ''' that passes the guard but carries a code outside this set, such as "X", adds nothing. Blank
    ''' text adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The codes are tested top to bottom and the first match wins. In VB a Nothing string
            ' compares equal to "", so a QueryOption of Nothing also takes the "E" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Amnt_NR", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion on each call, without any input.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", "", "String", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Ref_Price_CD where Clause generation method"
    ''' <summary>
    ''' Same shape as the Amnt_NR group, with only the column name changed. A change to one string
    ''' group's guard or operators has to be repeated in every other string group to keep them
    ''' consistent.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a CONTAINS criterion with the trailing flag for any non-blank value.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Follows the same code table as SetWhere_Amnt_NR. For example, ("P1", "SW") adds Ref_Price_CD
    ''' STARTSWITH "P1" with the flag, while ("P1", "ENC") adds _Equals with the flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Ref_Price_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", "", "String", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Start_Time_DT where Clause generation method"
    ''' <summary>
    ''' Unlike Creat_DT and Mod_DT, this group runs no IsDate check and sends the raw text with a
    ''' "String" tag. Text operators such as Contains therefore apply to it, and unparseable text is
    ''' passed through unchanged.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a CONTAINS criterion on the raw text, for example a partial time string.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Start_Time_DT_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Start_Time_DT_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Start_Time_DT_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other string dispatchers. No date parsing happens on any
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Start_Time_DT", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Start_Time_DT_IsNull()
        m_DataQuery.AddCriteria("Start_Time_DT", "", "String", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "End_Time_DT where Clause generation method"
    ''' <summary>
    ''' Same text-only treatment as Start_Time_DT: there is no IsDate check and the type tag is
    ''' "String".
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_End_Time_DT_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_End_Time_DT_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_End_Time_DT_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_End_Time_DT_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as SetWhere_Start_Time_DT. An unknown code or blank value adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("End_Time_DT", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_End_Time_DT_IsNull()
        m_DataQuery.AddCriteria("End_Time_DT", "", "String", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Item_ID where Clause generation method"
    ''' <summary>
    ''' Same rules as SetWhere_Price_ID_Equals: the value must be non-blank, numeric and non-zero,
    ''' and it is converted with CDec before being added.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Accepts any numeric text, including "0" and negatives, and passes it on as the unconverted
    ''' string.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Store_ID where Clause generation method"
    ''' <summary>
    ''' A zero or non-numeric value adds nothing. For example, "7" becomes Store_ID equal to 7D.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Accepts any numeric text, including zero, and passes it on as a string.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Mix_Match_ID where Clause generation method"
    ''' <summary>
    ''' Same numeric guard as the other id columns, and zero is skipped.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Mix_Match_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Accepts any numeric text, including zero, and passes it on as a string.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Mix_Match_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Mix_Match_ID_IsNull()
        m_DataQuery.AddCriteria("Mix_Match_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Promo_ID where Clause generation method"
    ''' <summary>
    ''' Same numeric guard as the other id columns, and zero is skipped.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Promo_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Accepts any numeric text, including zero, and passes it on as a string.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Promo_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Promo_ID_IsNull()
        m_DataQuery.AddCriteria("Promo_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

#End Region


#Region "Creat_DT where Clause generation method"
    ''' <summary>
    ''' IsDate guards CDate, which throws on text it cannot parse. Both read the string using the
    ''' current culture's date settings, so the same input can give different dates on machines with
    ''' different regional settings. Unlike SetWhere_Creat_DT_DateTrunc, this method sets no
    ''' TruncDate flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, so a range built through this overload always carries the
    ''' truncation flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue must be non-blank and parseable, while EndValue only decides the operator. If
    ''' both parse, the method adds BETWEEN from start to end. If only the start parses, it falls
    ''' back to _Equals on the start. An unparseable start adds nothing, even when the end is valid,
    ''' and the two dates are neither checked for order nor swapped.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' EndValue needs no separate null test, because IsDate returns False for Nothing and
            ' that routes the call to the single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' NewQueryCriteria is used here instead of AddCriteria because this entry needs
                ' the Endvalue and TruncDate fields that the AddCriteria calls in this class never
                ' pass. The With block fills the object it returns, and nothing else is done with
                ' it here.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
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
    ''' Gives the same result as the single-date branch of the Range overload with TruncDateField
    ''' True. It is built through NewQueryCriteria so that TruncDate can be forced on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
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
    ''' Takes a DateTime directly, so no guard or parsing runs. Passing Nothing gives
    ''' DateTime.MinValue, which is still added as the lower bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Creat_BY where Clause generation method"
    ''' <summary>
    ''' Uses the same string-column pattern as the Amnt_NR group. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a CONTAINS criterion with the trailing flag for any non-blank value.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other string dispatchers. For example, ("adm", "C") adds
    ''' Creat_BY CONTAINS "adm" with the flag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Mod_DT where Clause generation method"
    ''' <summary>
    ''' Same parsing rules as SetWhere_Creat_DT_Equals. CDate runs only after IsDate succeeds, and
    ''' parsing depends on the current culture.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the Creat_DT range overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branching as the Creat_DT range: BETWEEN when both values parse, _Equals on the start
    ''' when only the start parses, and nothing when the start is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for a Nothing EndValue, which sends the call to the single-date
            ' branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.BETWEEN
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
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
    ''' Forces TruncDate True, so it matches the single-date branch of SetWhere_Mod_DT_Range when
    ''' that is called with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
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
    ''' No guard applies. A default DateTime argument becomes DateTime.MinValue and is still added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Mod_BY where Clause generation method"
    ''' <summary>
    ''' Uses the same string-column pattern, and the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a CONTAINS criterion with the trailing flag for any non-blank value.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers. An empty or Nothing QueryOption gives a plain
    ''' _Equals.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Activ_YN where Clause generation method"
    ''' <summary>
    ''' No check limits the value to particular letters, so any non-blank text is sent. For example,
    ''' "yes" is compared as the whole string "yes".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a CONTAINS criterion with the trailing flag for any non-blank value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers. A value with an unknown code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Part_ID where Clause generation method"
    ''' <summary>
    ''' Same numeric guard as the other id columns. Zero is skipped and non-numeric text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Part_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value) AndAlso CDbl(value) <> 0) Then
            m_DataQuery.AddCriteria("Part_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Accepts any numeric text, including zero and negatives, and passes it on as a string.
    ''' </summary>
    Public Sub SetWhere_Part_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Part_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Part_ID_IsNull()
        m_DataQuery.AddCriteria("Part_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Ref_Discount_CD where Clause generation method"
    ''' <summary>
    ''' Uses the same string-column pattern as Ref_Price_CD, with only the column name changed.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a CONTAINS criterion with the trailing flag for any non-blank value.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Discount_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Discount_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Discount_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other dispatchers. For example, ("D", "EW") adds Ref_Discount_CD
    ''' ENDSWITH "D" with the flag.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Ref_Discount_CD", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Ref_Discount_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Discount_CD", "", "String", DataqueryOps.ISNULL)
    End Sub

#End Region

#Region "Max_Discount_NR where Clause generation method"
    ''' <summary>
    ''' Despite the numeric-looking suffix, this group runs no IsNumeric check and sends the value
    ''' as text with a "String" tag. The inputs "10" and "10.0" therefore differ here, and the text
    ''' operators can be applied.
    ''' </summary>
    Public Sub SetWhere_Max_Discount_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a CONTAINS criterion with the trailing flag, so the value is matched as a substring of
    ''' text.
    ''' </summary>
    Public Sub SetWhere_Max_Discount_NR_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub

    Public Sub SetWhere_Max_Discount_NR_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Max_Discount_NR_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    Public Sub SetWhere_Max_Discount_NR_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other string dispatchers. Numeric input is never converted on any
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Max_Discount_NR(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Max_Discount_NR", value, "String", DataqueryOps._Equals, True)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds the ISNULL criterion with no guard.
    ''' </summary>
    Public Sub SetWhere_Max_Discount_NR_IsNull()
        m_DataQuery.AddCriteria("Max_Discount_NR", "", "String", DataqueryOps.ISNULL)
    End Sub

#End Region


#End Region ' Query

End Class
