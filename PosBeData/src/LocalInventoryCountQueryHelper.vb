' Builds filter criteria for a query over local inventory count records, with one public method
' per column and comparison. Each method checks its argument, converts it to DateTime or Decimal
' where the column needs it, and hands one criterion to the m_DataQuery object inherited from
' BaseQueryHelper. Blank or unparsable input adds nothing and raises no error, so callers can pass
' raw form fields straight in. Text columns share one set of methods: exact match, contains,
' starts-with, ends-with, flagged equality, dispatch by option code, and a null test. Date columns
' instead get equality, ranges, truncated-date equality, strict comparisons and a null test.
Imports GalriVik

''' <summary>
''' Declares no fields of its own; every method writes into the inherited m_DataQuery, so criteria
''' set through one instance all land in that shared object.
''' </summary>
Public Class LocalInventoryCountQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The guard rejects Nothing, empty and whitespace-only strings, so a blank search field adds
    ''' no filter. The value is passed untrimmed, so " abc " is compared with its spaces. AndAlso
    ''' short-circuits, so Trim is never called on Nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass a trailing True to AddCriteria. Only the plain
    ''' Equals methods and the "E" option leave it off.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same blank guard as the other Name_TX methods; only the operator differs.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same guard and the same trailing True as Contains, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only by the trailing True flag; the operator is _Equals
    ''' in both.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps an option code to one of the operators above: "C" contains, "E" exact, "SW"
    ''' starts-with, "EW" ends-with, "ENC" flagged equality. A code matching none of these, such as
    ''' "X", falls through every branch and adds no criterion. In VB, a Nothing string compares
    ''' equal to String.Empty, so a Nothing code behaves like an empty one.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and always adds a criterion, passing String.Empty in the value position
    ''' alongside the IsNull operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Ref_Count_Sts_CD follows the Name_TX pattern exactly: blank input is skipped, the value is
    ''' passed untrimmed, and the column is tagged "String".
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains and the other partial matches carry the trailing True, as in every text column
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Count_Sts_CD_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Count_Sts_CD_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as the Equals method just above; only the trailing True distinguishes them.
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. Empty or Nothing selects the unflagged exact
    ''' match, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always adds the null test, regardless of any other criteria already set on this column.
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Count_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IsDate is checked before CDate, so text such as "soon" is skipped instead of throwing
    ''' InvalidCastException. The parsed DateTime is compared without TruncDate being set here;
    ''' SetWhere_Inventory_Count_DT_DateTrunc sets it.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Inventory_Count_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' This overload passes True for TruncDateField, so calls without the third argument get
    ''' truncated-date comparison.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Inventory_Count_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Only StartValue is checked for blank; EndValue just chooses the branch. A valid start with a
    ''' valid end adds a Between criterion. A valid start with a blank, Nothing or unparsable end
    ''' adds a single-date equality on the start. A blank or unparsable start adds nothing, even if
    ''' the end is valid.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Filled field by field through NewQueryCriteria, because Endvalue and TruncDate
                ' are not passed by any AddCriteria call in this class.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Inventory_Count_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' The fallback when EndValue is not a date. It keeps the caller's TruncDateField,
                ' so with the default True a lone start date matches that whole day's truncated
                ' value.
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Inventory_Count_DT"
                    .value = CDate(StartValue)
                    .op = DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same checks as SetWhere_Inventory_Count_DT_Equals, but TruncDate is forced to True here
    ''' rather than taken from a parameter.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Inventory_Count_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' The parameter is a DateTime value type, so there is no blank check. In VB, passing Nothing
    ''' yields DateTime.MinValue, and a criterion is still added.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Inventory_Count_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Like GreaterThan, it adds a criterion on every call, with no validation.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Inventory_Count_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Passes String.Empty as the value with the "DateTime" tag; only the IsNull operator is used.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_IsNull()
        m_DataQuery.AddCriteria("Inventory_Count_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Creat_DT repeats the Inventory_Count_DT methods with only the column name changed; the
    ''' IsDate guard protects CDate the same way.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, as the Inventory_Count_DT overload does.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The branch rules match the Inventory_Count_DT range: a blank start adds nothing, and a start
    ''' whose end is not a date gives an equality criterion instead of Between.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Creat_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                ' The fallback equality sets DataType to "DateTime" explicitly, since it is built
                ' through NewQueryCriteria rather than AddCriteria.
                With m_DataQuery.NewQueryCriteria()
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
    ''' Always truncates, independent of any range call made for the same column.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Creat_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' Adds a criterion unconditionally, because a DateTime argument can never be blank.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Takes no argument, so each call adds another null test on Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Creat_BY uses the text-column pattern: the blank guard, no conversion, and the "String" tag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Flagged with True, unlike SetWhere_Creat_BY_Equals; both use the _Equals operator.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option dispatch identical to the other text columns. An empty or Nothing code means the
    ''' unflagged exact match, and an unrecognised code adds no filter.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_DT mirrors Creat_DT. Unparsable text is dropped silently rather than reported to the
    ''' caller.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The range rules are the same as for Creat_DT. Only StartValue is tested for blank, and an
    ''' end that fails IsDate turns the range into equality on the start.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria()
                    .colname = "Mod_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria()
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
    ''' Equality with TruncDate fixed to True, built through NewQueryCriteria so that flag can be
    ''' set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Mod_DT"
                .value = CDate(value)
                .op = DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub

    ''' <summary>
    ''' No guard: every call adds a strict greater-than criterion on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Always adds the null test on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Mod_BY repeats the Creat_BY set. Whitespace-only input is skipped, but surrounding spaces in
    ''' real input are kept.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch table as the other text columns. "ENC" is the only code that reaches the
    ''' flagged equality.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is tagged "String", so even single-character values go through the same text
    ''' operators and blank guard.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' With an empty or Nothing QueryOption this adds the unflagged exact match, the same as
    ''' SetWhere_Activ_YN_Equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Local_Inventory_Count_ID is tagged "String" and is not converted, unlike Inventory_Count_ID
    ''' below, which goes through IsNumeric and CDec.
    ''' </summary>
    Public Sub SetWhere_Local_Inventory_Count_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Local_Inventory_Count_ID_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Local_Inventory_Count_ID_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Local_Inventory_Count_ID_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Local_Inventory_Count_ID_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Every option code the other text columns accept also works here, because the ID is treated
    ''' as text. "SW" with "12" therefore adds a starts-with criterion on the text "12".
    ''' </summary>
    Public Sub SetWhere_Local_Inventory_Count_ID(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Local_Inventory_Count_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Local_Inventory_Count_ID_IsNull()
        m_DataQuery.AddCriteria("Local_Inventory_Count_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Updated_YN uses the same text pattern and guard as Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Updated_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Updated_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Updated_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Updated_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Updated_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An unknown code adds nothing; callers get no signal that their filter was dropped.
    ''' </summary>
    Public Sub SetWhere_Updated_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Updated_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Updated_YN_IsNull()
        m_DataQuery.AddCriteria("Updated_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Inventory_Count_ID_Equals(value As String)
        ' IsNumeric runs before CDbl, and AndAlso stops at the first failure, so "abc" is skipped
        ' without a conversion error. Zero is also rejected: "0" or "0.00" gives CDbl = 0 and adds
        ' nothing, while "12" becomes CDec 12 tagged "Decimal". As a result, an ID of zero cannot
        ' be selected through this method.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Inventory_Count_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' There is no zero check here, so "0" does add a criterion. The value goes to AddCriteria as
    ''' the original string with the "Decimal" tag, not converted with CDec as in the Equals method.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Count_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Tagged "Decimal", passes String.Empty as the value, and adds the null test on every call.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Count_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

End Class
