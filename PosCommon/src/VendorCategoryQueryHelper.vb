' Builds filter criteria for a vendor category lookup by appending conditions to the inherited
' m_DataQuery, and sets a default sort on Category_CD. Each public setter targets one column
' (Category_CD, Name_TX, Creat_DT, Creat_BY, Mod_DT, Mod_BY, Activ_YN) and one comparison, and
' callers can combine any number of setters. The string setters share a guard that silently
' ignores null or whitespace-only input, so a blank search field adds no condition. The date
' setters parse text with IsDate and CDate, then either call AddCriteria or fill a criterion from
' NewQueryCriteria field by field. Calling a setter twice adds two criteria, since nothing here
' removes or replaces an earlier one.
Imports GalriVik

''' <summary>
''' Holds no state of its own; all criteria and the ordering live in members inherited from
''' BaseQueryHelper.
''' </summary>
Public Class VendorCategoryQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
        MyBase.New()
        ' Assigned after the base constructor has run, so a caller can still overwrite OrderBy
        ' once the object exists.
        Me.OrderBy = "Category_CD"
    End Sub

    Public Sub SetWhere_Category_CD_Equals(ByVal value As String)
        ' Whitespace-only input is treated like Nothing and adds nothing, but a value that passes
        ' is sent untrimmed, so "  AB " is compared with its spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Calls _Equals without a trailing flag; the EqualsNoCase setter below makes the same call
        ' plus a trailing True.
        m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Category_CD_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Contains, StartsWith and EndsWith all pass the same trailing True that the NoCase
        ' equality uses.
        m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Category_CD_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Category_CD_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Category_CD_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Differs from SetWhere_Category_CD_Equals only by the trailing True passed to
        ' AddCriteria.
        m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Maps a short option code to one of the single-purpose setters above: "C" contains, "E" or
    ''' empty equals, "SW" starts-with, "EW" ends-with, "ENC" equals with the trailing True. Each
    ''' branch exits after one AddCriteria, so a call adds at most one criterion, and an
    ''' unrecognised code such as "X" adds none.
    ''' </summary>
    Public Sub SetWhere_Category_CD(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps.Contains, True) : Exit Sub
        ' Under VB string comparison, a QueryOption of Nothing equals String.Empty, so a missing
        ' option also lands here as a plain equality.
        If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps._Equals) : Exit Sub
        If QueryOption = "SW" Then m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps.StartsWith, True) : Exit Sub
        If QueryOption = "EW" Then m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps.EndsWith, True) : Exit Sub
        ' An empty option has already been taken by the "E" test above, so this line runs only for
        ' "ENC".
        If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Category_CD", value, "String", DataqueryOps._Equals, True) : Exit Sub
    End Sub

    Public Sub SetWhere_Category_CD_IsNull()
        ' No caller value is involved; String.Empty fills the value argument and the IsNull
        ' operator drives the test. There is no guard, so calling it twice adds two identical
        ' criteria.
        m_DataQuery.AddCriteria("Category_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Name_TX setters follow the Category_CD pattern exactly, including the blank-input guard
    ''' and the trailing True on the non-exact comparisons.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Uses the same option codes and dispatch order as SetWhere_Category_CD, so an empty or
    ''' Nothing option again means plain equality.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True) : Exit Sub
        If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals) : Exit Sub
        If QueryOption = "SW" Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True) : Exit Sub
        If QueryOption = "EW" Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True) : Exit Sub
        If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True) : Exit Sub
    End Sub

    ''' <summary>
    ''' Adds a criterion with no guard, exactly as SetWhere_Category_CD_IsNull does.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        ' IsDate rejects text that CDate cannot convert, so input like "abc" adds nothing instead
        ' of throwing from CDate on the next line.
        If Not IsDate(value) Then Return

        ' Unlike SetWhere_Creat_DT_DateTrunc, this call sets no TruncDate flag.
        m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument overload defaults TruncDateField to True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Chooses the criterion by what parses: both dates give Between, only the start gives _Equals
    ''' on the start, and a blank or unparseable start gives nothing. For example, a valid start
    ''' with EndValue blank or Nothing fails IsDate(EndValue) and becomes an equality on the start
    ''' with the same TruncDate setting.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' The criterion is filled in place through the With block, and no further call is made
            ' with it.
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                ' The start is not compared with the end, so a start later than the end is passed
                ' on unchanged.
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
            ' The Return stops the start-only branch below from adding a second criterion for the
            ' same call.
            Return
        End If
        ' Reached only when EndValue does not parse; the end is ignored rather than rejecting the
        ' whole range.
        If IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Creat_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
            Return
        End If
    End Sub

    ''' <summary>
    ''' Performs the same checks as SetWhere_Creat_DT_Equals but builds the criterion directly, so
    ''' TruncDate can be forced on.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return

        With m_DataQuery.NewQueryCriteria
            .colname = "Creat_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    ''' <summary>
    ''' Takes a Date, so there is no parsing or empty check; any value, including the default
    ''' Date.MinValue, adds a GreaterThan criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' Keeps the DataType "DateTime" even though the value is String.Empty, which matches the
        ' column's type in the other Creat_DT setters.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Creat_BY setters repeat the string pattern used for Category_CD and Name_TX, and only
    ''' the column name changes.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' The option codes and their precedence are the same as in SetWhere_Category_CD.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True) : Exit Sub
        If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals) : Exit Sub
        If QueryOption = "SW" Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True) : Exit Sub
        If QueryOption = "EW" Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True) : Exit Sub
        If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True) : Exit Sub
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Mod_DT setters mirror the Creat_DT ones column for column, including the IsDate guard
    ''' before CDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return

        m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Like the Creat_DT overload, this form defaults TruncDateField to True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Uses the same branch rules as SetWhere_Creat_DT_Range: Between when both dates parse,
    ''' start-only equality when only the start parses, and nothing otherwise.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing OrElse String.IsNullOrEmpty(StartValue.Trim) Then Return
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
            Return
        End If
        If IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Mod_DT"
                .value = CDate(StartValue)
                .op = DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
            Return
        End If
    End Sub

    ''' <summary>
    ''' Forces TruncDate on regardless of any range setting, in the same way as
    ''' SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return
        If Not IsDate(value) Then Return

        With m_DataQuery.NewQueryCriteria
            .colname = "Mod_DT"
            .value = CDate(value)
            .op = DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    ''' <summary>
    ''' There is no guard, so each call adds another GreaterThan criterion even when the same date
    ''' is passed again.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Mod_BY setters repeat the Creat_BY string pattern with only the column name changed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Any option code other than C, E, empty, SW, EW or ENC returns without adding a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True) : Exit Sub
        If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals) : Exit Sub
        If QueryOption = "SW" Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True) : Exit Sub
        If QueryOption = "EW" Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True) : Exit Sub
        If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True) : Exit Sub
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Activ_YN is matched as free text; nothing here limits the value to a fixed set, so "Y", "N"
    ''' or any other string passes the guard.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        ' Accepted even though the column name suggests a short flag, and it carries the same
        ' trailing True as the other Contains setters.
        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Follows the same option dispatch as the other string columns, so an empty option means exact
    ''' equality.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then Return

        If QueryOption = "C" Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True) : Exit Sub
        If QueryOption = "E" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals) : Exit Sub
        If QueryOption = "SW" Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True) : Exit Sub
        If QueryOption = "EW" Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True) : Exit Sub
        If QueryOption = "ENC" Or QueryOption = String.Empty Then m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True) : Exit Sub
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        ' Like the other IsNull setters, it passes String.Empty as the value with the "String"
        ' data type.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

End Class
