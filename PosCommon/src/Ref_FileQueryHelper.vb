''' <summary>
''' Builds the filter conditions for queries on the Ref_File table by adding criteria, one column at
''' a time, to the query object inherited from GalriVik.BaseQueryHelper. Each column gets a family
''' of SetWhere_ methods. Text columns get equality, partial-match, case-flagged equality, an
''' option-code dispatcher, an IN list and null tests. Date columns get exact, range, truncated-day,
''' open-ended and null comparisons. Most methods take raw strings and add nothing when the input is
''' Nothing, blank, or fails IsNumeric or IsDate, so form fields can be passed straight in. Each
''' call only adds to the shared query object, so callers may combine any number of them in any
''' order.
''' </summary>
Public Class Ref_FileQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "GoodsDataLayer.Web Helpers for Table Ref_File"

    ''' <summary>
    ''' Takes the ID as text. It must be non-blank and pass IsNumeric, and a value equal to zero is
    ''' dropped. For example, "0" or "0.00" adds nothing, while "42" adds an equality on the decimal
    ''' 42.
    ''' </summary>
    Public Sub SetWhere_Ref_File_ID_Equals(ByVal value As String)
        ' The Nothing test must come first: AndAlso short-circuits, and calling Trim on Nothing
        ' would throw. A whitespace-only string such as "   " counts as empty.
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If IsNumeric(value) Then
                ' CDbl is used only for the zero test. The stored value is converted with CDec to
                ' match the "Decimal" type tag.
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Ref_File_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here. The value is passed as the original
    ''' string, not converted, next to the "Decimal" tag; for example, "0" adds a test for IDs above
    ''' 0.
    ''' </summary>
    Public Sub SetWhere_Ref_File_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Ref_File_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If

        End If
    End Sub

    ''' <summary>
    ''' values must not be Nothing, because Count is read without a check. An empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_File_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim inQuery As GalriVik.DataQueryCriteria
            ' An IN test carries a list in StaticInValues rather than a single value, so it is
            ' built field by field on the object from NewQueryCriteria instead of through
            ' AddCriteria. This method reaches it through the DataQuery property, not the
            ' m_DataQuery field that the other methods use.
            inQuery = Me.DataQuery.NewQueryCriteria
            inQuery.colname = "Ref_File_ID"
            inQuery.op = GalriVik.DataqueryOps.InQuery
            inQuery.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' A null test has no operand, so String.Empty fills the value slot, and no input check is
    ''' needed.
    ''' </summary>
    Public Sub SetWhere_Ref_File_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_File_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_File_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_File_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' The blank check trims, but the value is passed untrimmed, so " abc " is added with its
    ''' spaces. This call omits the trailing True argument that the Contains, StartsWith, EndsWith
    ''' and EqualsNoCase variants pass.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Like every partial-match method in this class, this passes True as the last AddCriteria
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same operator as SetWhere_Name_TX_Equals; the only difference is the extra True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps an option code to one of the single-purpose variants: "C" to Contains, "E" to Equals,
    ''' "SW" to StartsWith, "EW" to EndsWith and "ENC" to EqualsNoCase. An empty option is caught by
    ''' the "E" test, which comes first, so it yields Equals without the True flag. Under VB string
    ''' comparison a Nothing option equals String.Empty and goes the same way. Any other code, such
    ''' as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the Ref_File_ID IN list. A Nothing list throws on Count, and an empty list
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim inQuery As GalriVik.DataQueryCriteria
            inQuery = Me.DataQuery.NewQueryCriteria
            inQuery.colname = "Name_TX"
            inQuery.op = GalriVik.DataqueryOps.InQuery
            inQuery.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty fills the value slot because a null test compares against no value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Type follows the same pattern as Name_TX: the blank check trims, but the untrimmed value is
    ''' stored.
    ''' </summary>
    Public Sub SetWhere_Type_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Type", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Type_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Type_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Type_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Type_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. For example, ("abc", "SW") adds Type
    ''' StartsWith "abc", ("abc", "") adds plain Equals, and ("", "C") adds nothing because the
    ''' value is blank.
    ''' </summary>
    Public Sub SetWhere_Type(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list; with zero entries no criteria object is requested.
    ''' </summary>
    Public Sub SetWhere_Type_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim inQuery As GalriVik.DataQueryCriteria
            inQuery = Me.DataQuery.NewQueryCriteria
            inQuery.colname = "Type"
            inQuery.op = GalriVik.DataqueryOps.InQuery
            inQuery.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Type_IsNull()
        m_DataQuery.AddCriteria("Type", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Type_IsNotNull()
        m_DataQuery.AddCriteria("Type", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Value_BL_Equals(ByVal value As String)

    End Sub


    ''' <summary>
    ''' Value_BL is tagged "Byte()". Its null tests pass String.Empty as the value, the same way as
    ''' the other columns.
    ''' </summary>
    Public Sub SetWhere_Value_BL_IsNull()
        m_DataQuery.AddCriteria("Value_BL", String.Empty, "Byte()", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Value_BL_IsNotNull()
        m_DataQuery.AddCriteria("Value_BL", String.Empty, "Byte()", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' The text must pass IsDate. CDate then parses it using the current culture, so the same
    ''' string can give different dates under different regional settings. Unlike
    ''' SetWhere_Creat_DT_DateTrunc, no TruncDate flag is set here.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' This overload defaults TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' StartValue is required; if it is Nothing or blank, the method returns at once. If both
    ''' values are valid dates, a Between criterion from start to end is built. If only the start is
    ''' valid, for example EndValue is Nothing or "abc", it falls back to an equality on the start
    ''' date. An invalid start adds nothing, even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Checked on its own line before Trim, because Trim on Nothing would throw.
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim()) Then Return

        ' IsDate returns False for a Nothing EndValue instead of throwing, so EndValue needs no
        ' separate null check.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim c As GalriVik.DataQueryCriteria
            c = m_DataQuery.NewQueryCriteria
            c.colname = "Creat_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = GalriVik.DataqueryOps.Between
            ' Takes the caller's flag, which is True when the two-argument overload is used.
            c.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            Dim c As GalriVik.DataQueryCriteria
            c = m_DataQuery.NewQueryCriteria
            c.colname = "Creat_DT"
            c.value = CDate(StartValue)
            ' The single-date fallback uses equality, not an open-ended comparison, so only rows
            ' matching the start date qualify.
            c.op = GalriVik.DataqueryOps._Equals
            c.TruncDate = TruncDateField
            c.DataType = "DateTime"

        Else
            'we have an invalid date for the BETWEEN case
        End If
    End Sub

    ''' <summary>
    ''' Builds the same equality the one-date fallback of SetWhere_Creat_DT_Range builds, but with
    ''' TruncDate always True. Blank or unparseable input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        Dim c As GalriVik.DataQueryCriteria

        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If IsDate(value) Then
                c = m_DataQuery.NewQueryCriteria
                c.colname = "Creat_DT"
                c.value = CDate(value)
                c.op = GalriVik.DataqueryOps._Equals
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a typed Date, so no parsing or blank check happens; whatever Date the caller passes is
    ''' used as is.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The "DateTime" tag is kept even though String.Empty fills the value slot of the null test.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Creat_BY uses the same string pattern as Name_TX. The value is checked for blankness after
    ''' trimming, but the untrimmed value is stored.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. An empty or Nothing option gives Equals
    ''' without the True flag, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list and skips an empty one.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim inQuery As GalriVik.DataQueryCriteria
            inQuery = Me.DataQuery.NewQueryCriteria
            inQuery.colname = "Creat_BY"
            inQuery.op = GalriVik.DataqueryOps.InQuery
            inQuery.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Works like SetWhere_Creat_DT_Equals on Mod_DT: the input must pass IsDate, is parsed by
    ''' CDate in the current culture, and no TruncDate flag is set.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub


    ''' <summary>
    ''' This overload defaults TruncDateField to True, as the Creat_DT range overload does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Applies the rules of SetWhere_Creat_DT_Range to Mod_DT. A valid start and a valid end build
    ''' Between. A valid start with an EndValue of "" builds an equality whose TruncDate comes from
    ''' the flag. A blank start returns before EndValue is looked at.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If StartValue Is Nothing Then Return
        If String.IsNullOrEmpty(StartValue.Trim()) Then Return

        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            Dim c As GalriVik.DataQueryCriteria
            c = m_DataQuery.NewQueryCriteria
            c.colname = "Mod_DT"
            c.value = CDate(StartValue)
            c.Endvalue = CDate(EndValue)
            c.op = GalriVik.DataqueryOps.Between
            c.TruncDate = TruncDateField

        ElseIf IsDate(StartValue) Then
            Dim c As GalriVik.DataQueryCriteria
            c = m_DataQuery.NewQueryCriteria
            c.colname = "Mod_DT"
            c.value = CDate(StartValue)
            c.op = GalriVik.DataqueryOps._Equals
            c.TruncDate = TruncDateField
            c.DataType = "DateTime"

        Else
            'we have an invalid date for the BETWEEN case
        End If
    End Sub


    ''' <summary>
    ''' Builds an equality on Mod_DT with TruncDate always True and DataType "DateTime". Non-date
    ''' text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        Dim c As GalriVik.DataQueryCriteria

        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If IsDate(value) Then
                c = m_DataQuery.NewQueryCriteria
                c.colname = "Mod_DT"
                c.value = CDate(value)
                c.op = GalriVik.DataqueryOps._Equals
                c.TruncDate = True
                c.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a typed Date, so no parsing or blank check happens.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' String.Empty fills the value slot because the null test has no operand.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Mod_BY uses the same string pattern as Name_TX, and this call omits the True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. For example, ("x", "EW") adds Mod_BY
    ''' EndsWith "x", and ("x", "ENC") adds Equals with the True flag.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim inQuery As GalriVik.DataQueryCriteria
            inQuery = Me.DataQuery.NewQueryCriteria
            inQuery.colname = "Mod_BY"
            inQuery.op = GalriVik.DataqueryOps.InQuery
            inQuery.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN gets the full set of string filters. The blank check trims, but the raw value is
    ''' stored.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option codes as SetWhere_Name_TX. An empty or Nothing option gives Equals
    ''' without the True flag, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Requires a non-Nothing list; with zero entries no criteria object is requested.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim inQuery As GalriVik.DataQueryCriteria
            inQuery = Me.DataQuery.NewQueryCriteria
            inQuery.colname = "Activ_YN"
            inQuery.op = GalriVik.DataqueryOps.InQuery
            inQuery.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty fills the value slot; only the column, the "String" tag and the operator are
    ''' supplied.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


#End Region


End Class
