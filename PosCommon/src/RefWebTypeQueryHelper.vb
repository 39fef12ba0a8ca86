' Builds filter conditions on the inherited m_DataQuery for seven columns. Five of them are text
' (Web_Type_CD, Type_Name_TX, Activ_YN, Creat_BY, Mod_BY) and two are dates (Mod_DT, Creat_DT).
' Callers make any number of SetWhere_ calls on one helper. Each call either passes a column name,
' value, data-type label and DataqueryOps operator to m_DataQuery.AddCriteria, or fills in a
' criteria object from NewQueryCriteria. Value-taking filters skip input that is Nothing or only
' whitespace, and date filters also skip text that IsDate rejects, so a blank search field adds no
' condition. The helper keeps no fields of its own; all state lives in the query it inherits from
' BaseQueryHelper.
Imports GalriVik
Imports GalriVik.DataqueryOps

''' <summary>
''' Relies on m_DataQuery and DataQuery from BaseQueryHelper; every member is a Sub that acts on
''' that query and returns nothing.
''' </summary>
Public Class RefWebTypeQueryHelper
    Inherits BaseQueryHelper
#Region ""
#Region "Web_Type_CD"
    ''' <summary>
    ''' Exact match with no fifth argument to AddCriteria. A value of "   " is dropped because its
    ''' trimmed form is empty, but " A " passes the check and is sent untrimmed, spaces included.
    ''' </summary>
    Public Sub SetWhere_Web_Type_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument; only the operator differs among them.
    ''' </summary>
    Public Sub SetWhere_Web_Type_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Type_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Web_Type_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same _Equals operator as SetWhere_Web_Type_CD_Equals, told apart only by the trailing True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Web_Type_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on an option code: C gives contains, E gives plain equals, SW gives startswith,
    ''' EW gives endswith, and ENC gives equals with the True flag. VB string equality treats
    ''' Nothing as equal to String.Empty, so a Nothing or empty QueryOption takes the E branch,
    ''' which is tested before ENC. Any code outside this set, such as X, adds no condition at all.
    ''' </summary>
    Public Sub SetWhere_Web_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Values must not be Nothing, since Count is read with no check first; an empty list returns
    ''' without touching the query.
    ''' </summary>
    Public Sub SetWhere_Web_Type_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criteria object comes from DataQuery.NewQueryCriteria, not AddCriteria. Its
            ' column, InQuery operator and the caller's list are then set on it, with no DataType
            ' assigned.
            Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Web_Type_CD"
            QC.op = DataqueryOps.InQuery
            QC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional: nothing is validated, so each call passes one more isnull condition for this
    ''' column to m_DataQuery, with String.Empty in the value parameter.
    ''' </summary>
    Public Sub SetWhere_Web_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Web_Type_CD", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Web_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Web_Type_CD", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub
#End Region

#Region "Type_Name_TX"
    ''' <summary>
    ''' Exact match on Type_Name_TX; whitespace handling is the same as for Web_Type_CD, so a padded
    ''' value is sent with its padding.
    ''' </summary>
    Public Sub SetWhere_Type_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Type_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Type_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Type_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Type_Name_TX_Equals only by passing True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Type_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option table as SetWhere_Web_Type_CD. For example, ("abc", "C") sends contains
    ''' with True, ("abc", "") sends equals without it, and ("", "C") sends nothing, because the
    ''' value check runs before the option is read.
    ''' </summary>
    Public Sub SetWhere_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Type_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same rules as the other IN_List methods: values must not be Nothing, an empty list is
    ''' ignored, and the list is assigned to StaticInValues as given.
    ''' </summary>
    Public Sub SetWhere_Type_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Type_Name_TX"
            QC.op = DataqueryOps.InQuery
            QC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Type_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Type_Name_TX", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Type_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Type_Name_TX", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub
#End Region

#Region "Activ_YN"
    ''' <summary>
    ''' The value is sent as typed, with no check that it is one letter or from any fixed set of
    ''' codes.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Identical dispatch to the other option-code methods apart from the column name; a valid
    ''' value paired with an unknown code is discarded silently.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list returns early, and a Nothing list fails on the Count read.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Activ_YN"
            QC.op = DataqueryOps.InQuery
            QC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so it cannot be skipped the way blank values are; every call reaches
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub
#End Region

#Region "Mod_DT"
    ''' <summary>
    ''' Three checks run in order: not Nothing, not blank after Trim, and accepted by IsDate. Only
    ''' then is CDate applied, so CDate never receives text that IsDate rejected. No truncation
    ''' argument is passed, unlike SetWhere_Mod_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form forwards to the three-argument overload with TruncDateField set to
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue decides whether anything happens: if it is blank or Nothing, no condition is
    ''' added even when EndValue is a valid date. If both parse, a between criterion runs from start
    ''' to end, with no check that start comes before end. If StartValue parses but EndValue is
    ''' Nothing, blank or not a date, it falls back to equality on the start date alone, because
    ''' IsDate returns False for all three.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                QC.colname = "Mod_DT"
                QC.value = CDate(StartValue)
                QC.Endvalue = CDate(EndValue)
                QC.op = DataqueryOps.between
                QC.TruncDate = TruncDateField
            Else
                ' A StartValue that is not a date also reaches this branch and is ignored, so
                ' ("abc", any end) adds nothing.
                If IsDate(StartValue) Then
                    Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    QC.colname = "Mod_DT"
                    QC.value = CDate(StartValue)
                    QC.op = DataqueryOps._Equals
                    QC.TruncDate = TruncDateField
                    QC.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality with TruncDate forced to True, the same as the Range fallback branch called with
    ''' TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            QC.colname = "Mod_DT"
            QC.value = CDate(value)
            QC.op = DataqueryOps._Equals
            QC.TruncDate = True
            QC.DataType = "DateTime"
        End If
    End Sub


    ''' <summary>
    ''' Takes a DateTime rather than a string, so no blank or IsDate check applies; every value,
    ''' including DateTime.MinValue, is sent as given.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.greaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.lessthan)
    End Sub

    ''' <summary>
    ''' Labelled DateTime but given String.Empty as the value; no CDate runs here, so the empty
    ''' string is never parsed.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
    End Sub
#End Region

#Region "Creat_DT"
    ''' <summary>
    ''' Mirrors SetWhere_Mod_DT_Equals for Creat_DT. Text such as "not a date" fails IsDate and adds
    ''' nothing, instead of reaching CDate and raising its InvalidCastException.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Trace: two valid dates give between with TruncDate as passed; a blank EndValue gives _Equals
    ''' on StartValue; a blank StartValue gives nothing, whatever EndValue holds.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                QC.colname = "Creat_DT"
                QC.value = CDate(StartValue)
                QC.Endvalue = CDate(EndValue)
                QC.op = DataqueryOps.between
                QC.TruncDate = TruncDateField
            Else
                ' The equality fallback sets DataType to "DateTime" explicitly, while the between
                ' branch above assigns only value, Endvalue, op and TruncDate.
                If IsDate(StartValue) Then
                    Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    QC.colname = "Creat_DT"
                    QC.value = CDate(StartValue)
                    QC.op = DataqueryOps._Equals
                    QC.TruncDate = TruncDateField
                    QC.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forces TruncDate to True and sets DataType explicitly, filling in the object returned by
    ''' NewQueryCriteria rather than calling AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim QC As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            QC.colname = "Creat_DT"
            QC.value = CDate(value)
            QC.op = DataqueryOps._Equals
            QC.TruncDate = True
            QC.DataType = "DateTime"
        End If
    End Sub


    ''' <summary>
    ''' Strict greaterThan operator; the DateTime is sent with its time part, and AddCriteria gets
    ''' no truncation argument.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.greaterThan)
    End Sub

    ''' <summary>
    ''' Strict lessthan counterpart of SetWhere_Creat_DT_GreaterThan, with the same absence of input
    ''' checks.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.lessthan)
    End Sub

    ''' <summary>
    ''' Like the other IsNull methods, it has no parameter and always adds its condition when
    ''' called.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.isnotnull)
    End Sub
#End Region

#Region "Creat_BY"
    ''' <summary>
    ''' Plain equality on Creat_BY, skipped for Nothing or whitespace-only input, like the other
    ''' text columns.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, which is the only difference from
    ''' SetWhere_Creat_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option codes map as in SetWhere_Web_Type_CD. A Nothing QueryOption compares equal to
    ''' String.Empty under VB string rules and so becomes plain equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list reference is assigned to StaticInValues on the criteria from
    ''' DataQuery.NewQueryCriteria; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Creat_BY"
            QC.op = DataqueryOps.InQuery
            QC.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Each call is unconditional, so calling it twice passes two isnotnull conditions for
    ''' Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub
#End Region

#Region "Mod_BY"
    ''' <summary>
    ''' Exact match on Mod_BY, with the same blank-value rule as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as SetWhere_Mod_BY_Equals plus the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Last of the option-code dispatchers, with the same table. For example, ("x", "EW") sends
    ''' endswith with True, and ("x", "Q") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.endswith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list; with zero items it returns before any criteria object is
    ''' created.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim QC As DataQueryCriteria = DataQuery.NewQueryCriteria
            QC.colname = "Mod_BY"
            QC.op = DataqueryOps.InQuery
            QC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No value parameter, so no input check; String.Empty fills the value parameter of
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Unconditional like SetWhere_Mod_BY_IsNull, and the last of the IsNull and IsNotNull pairs.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.isnotnull)
    End Sub
#End Region

#End Region
End Class
