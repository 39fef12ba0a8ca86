' Builds the filters for a gift card activity report by adding conditions to the inherited
' m_DataQuery, one column and one operator per public SetWhere call. The text setters skip
' Nothing, empty or whitespace-only input, so a blank filter field adds no condition. The numeric
' and date setters also require the text to pass IsNumeric or IsDate. The class keeps no state of
' its own, so any number of setters can be called in any order on one instance, and each call adds
' to the same query object. How the added conditions are combined is left to that query object.
Option Strict On
Option Explicit On
Imports GalriVik
Public Class V_GiftCardActivityReportQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Only forwards to the BaseQueryHelper constructor. The class declares no fields, so every
    ''' setter below writes to the inherited m_DataQuery.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Adds an exact match on Card_No_TX. The guard trims only for its test: "  " adds nothing, but
    ''' " 123 " is passed untrimmed, with its spaces. Unlike the Contains, StartsWith, EndsWith and
    ''' EqualsNoCase setters, this call passes no fifth True argument.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_Equals(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard as the exact match. It differs only in the operator and the trailing
    ''' True argument, and every string column's Contains, StartsWith, EndsWith and EqualsNoCase
    ''' setters pass that True argument the same way.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_Contains(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Card_No_TX_StartsWith(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_No_TX_EndsWith(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Card_No_TX_Equals and differs from it only by the
    ''' True argument.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_EqualsNoCase(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps a short option code onto the single-operator calls above: "C" gives Contains, "E" an
    ''' exact match, "SW" StartsWith, "EW" EndsWith and "ENC" the True-flagged equality. An empty
    ''' option is caught by the "E" branch first. VB string equality treats Nothing as equal to "",
    ''' so a Nothing option also gives an exact match. Any other code, such as "X", adds no
    ''' condition and raises no error.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX(ByVal [value] As String, ByVal QueryOption As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = System.String.Empty)) Then
                m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = System.String.Empty)) Then
                m_DataQuery.AddCriteria("Card_No_TX", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds an InQuery condition through NewQueryCriteria rather than AddCriteria, setting the
    ''' column, operator and the caller's list directly on the returned object. An empty list adds
    ''' nothing. A Nothing list throws at values.Count, because the list is used without a null
    ''' check.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c.colname = "Card_No_TX"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no value. String.Empty fills the value argument, so only the column, type name and
    ''' operator vary between the IsNull and IsNotNull setters.
    ''' </summary>
    Public Sub SetWhere_Card_No_TX_IsNull()
        m_DataQuery.AddCriteria("Card_No_TX", System.String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Card_No_TX", System.String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Activ_YN setters repeat the Card_No_TX pattern with the same guards, operators and True
    ''' flags.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option-code mapping as SetWhere_Card_No_TX: an empty or Nothing option selects
    ''' plain equality, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal [value] As String, ByVal QueryOption As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = System.String.Empty)) Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = System.String.Empty)) Then
                m_DataQuery.AddCriteria("Activ_YN", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c.colname = "Activ_YN"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", System.String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", System.String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds a condition only when the text is non-blank and IsDate accepts it, which IsDate judges
    ''' under the current culture. The value is converted with CDate, so the condition carries a
    ''' Date and not the original string. Text such as "abc" is ignored without error.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Equals(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (IsDate([value])) Then
                m_DataQuery.AddCriteria("Trans_DT", CDate([value]), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' This two-argument overload fixes TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue is required. If both values parse as dates, a BETWEEN condition from
    ''' StartValue to EndValue is built. If only StartValue parses, the method falls back to an
    ''' equality test on StartValue; this covers an EndValue that is blank, Nothing or "abc", since
    ''' IsDate returns False for each. If StartValue is blank or unparsable, nothing is added, even
    ''' when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing AndAlso Not System.String.IsNullOrEmpty(StartValue.Trim())) Then
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim c As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                c.colname = "Trans_DT"
                c.value = CDate(StartValue)
                c.Endvalue = CDate(EndValue)
                c.op = DataqueryOps.BETWEEN
                c.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                Dim c As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                c.colname = "Trans_DT"
                c.value = CDate(StartValue)
                c.op = DataqueryOps._Equals
                c.TruncDate = TruncDateField
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Behaves like the fallback branch of the range setter, with TruncDate forced to True instead
    ''' of taken from a parameter.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (IsDate([value])) Then
                Dim c As GalriVik.DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria()
                c.colname = "Trans_DT"
                c.value = CDate([value])
                c.op = DataqueryOps._Equals
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime directly, so there is no parse guard and every call adds a condition,
    ''' including one for DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal [value] As System.DateTime)
        m_DataQuery.AddCriteria("Trans_DT", [value], "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Trans_DT_LessThan(ByVal [value] As System.DateTime)
        m_DataQuery.AddCriteria("Trans_DT", [value], "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", System.String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", System.String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Applies three guards in turn: non-blank, IsNumeric, then nonzero after CDbl. So "0" or
    ''' "0.00" adds nothing, and this setter cannot filter for a zero amount. "12.50" passes all
    ''' three and is converted with CDec, so the condition holds the Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (IsNumeric([value])) Then
                If (CDbl([value]) <> 0) Then
                    m_DataQuery.AddCriteria("Amnt_NR", CDec([value]), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Has no zero check, so "0" adds the condition Amnt_NR &gt; 0. The value is passed as the
    ''' original string, not converted with CDec as the Equals setter does.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (IsNumeric([value])) Then
                m_DataQuery.AddCriteria("Amnt_NR", [value], "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the list items as strings with no IsNumeric check, unlike the single-value numeric
    ''' setters. The same empty-list and Nothing-list behaviour as the other IN_List setters
    ''' applies.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c.colname = "Amnt_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNull()
        m_DataQuery.AddCriteria("Amnt_NR", System.String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Amnt_NR", System.String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Applies the same three guards as SetWhere_Amnt_NR_Equals: "0" is dropped and "7" becomes the
    ''' Decimal 7.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_Equals(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (IsNumeric([value])) Then
                If (CDbl([value]) <> 0) Then
                    m_DataQuery.AddCriteria("Reg_No_NR", CDec([value]), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Works like SetWhere_Amnt_NR_GreaterThan: there is no zero check, and the raw string is
    ''' passed as the value.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_GreaterThan(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (IsNumeric([value])) Then
                m_DataQuery.AddCriteria("Reg_No_NR", [value], "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Reg_No_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c.colname = "Reg_No_NR"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_No_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_No_NR", System.String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_No_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_No_NR", System.String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The Auth_YN setters follow the Card_No_TX string pattern unchanged.
    ''' </summary>
    Public Sub SetWhere_Auth_YN_Equals(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Auth_YN_Contains(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Auth_YN_StartsWith(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Auth_YN_EndsWith(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Auth_YN_EqualsNoCase(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option-code dispatch. The order of tests matters: the "E" test comes before
    ''' the "ENC" test, so an empty option never reaches the ENC branch.
    ''' </summary>
    Public Sub SetWhere_Auth_YN(ByVal [value] As String, ByVal QueryOption As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = System.String.Empty)) Then
                m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = System.String.Empty)) Then
                m_DataQuery.AddCriteria("Auth_YN", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Auth_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c.colname = "Auth_YN"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Auth_YN_IsNull()
        m_DataQuery.AddCriteria("Auth_YN", System.String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Auth_YN_IsNotNull()
        m_DataQuery.AddCriteria("Auth_YN", System.String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The column name here is written "Desc_Tx", not ending in "TX" as Card_No_TX does. Each
    ''' literal is passed as written, so the spelling must be kept exactly when editing.
    ''' </summary>
    Public Sub SetWhere_Desc_Tx_Equals(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Desc_Tx_Contains(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_Tx_StartsWith(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_Tx_EndsWith(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Desc_Tx_EqualsNoCase(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps option codes the same way as SetWhere_Card_No_TX, with the same fallthrough: unknown
    ''' codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Desc_Tx(ByVal [value] As String, ByVal QueryOption As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps.Contains, True)
            ElseIf ((QueryOption = "E") Or (QueryOption = System.String.Empty)) Then
                m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps.EndsWith, True)
            ElseIf ((QueryOption = "ENC") Or (QueryOption = System.String.Empty)) Then
                m_DataQuery.AddCriteria("Desc_Tx", [value], "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same InQuery condition directly on the returned object, with no check of the list
    ''' items themselves.
    ''' </summary>
    Public Sub SetWhere_Desc_Tx_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c.colname = "Desc_Tx"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Desc_Tx_IsNull()
        m_DataQuery.AddCriteria("Desc_Tx", System.String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Desc_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Desc_Tx", System.String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Sale_ID uses the numeric pattern: Equals ignores "0" and converts accepted input with CDec.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_Equals(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (IsNumeric([value])) Then
                If (CDbl([value]) <> 0) Then
                    m_DataQuery.AddCriteria("Sale_ID", CDec([value]), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' GreaterThan passes the raw string after IsNumeric alone, so "0" adds Sale_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal [value] As String)
        If (Not [value] Is Nothing AndAlso Not System.String.IsNullOrEmpty([value].Trim())) Then
            If (IsNumeric([value])) Then
                m_DataQuery.AddCriteria("Sale_ID", [value], "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same unchecked-string InQuery condition. A Nothing list throws at values.Count.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If (values.Count > 0) Then
            Dim c As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            c.colname = "Sale_ID"
            c.op = DataqueryOps.InQuery
            c.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", System.String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The IsNull and IsNotNull setters pass the column's type name ("Decimal" here), although the
    ''' value argument is String.Empty in every case.
    ''' </summary>
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", System.String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

End Class
