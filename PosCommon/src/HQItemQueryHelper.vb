' Builds filter conditions on the inherited m_DataQuery object for columns such as UPC_TX,
' Item_ID, Name_TX, Creat_DT and Activ_YN, with one SetWhere_ method per column and operator. Each
' method first checks its input. Blank, non-numeric or non-date text is silently ignored, so
' callers can pass unfilled form fields without adding a condition. A passing value becomes one
' condition, either through AddCriteria or by filling in a criteria object from NewQueryCriteria,
' and repeated calls build up conditions on the same query. The free-text dispatchers map a short
' option code onto the same AddCriteria calls that the single-operator methods make.
Imports GalriVik

Partial Public Class HQItemQueryHelper
    Inherits BaseQueryHelper

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Renders the list as one literal text block of quoted, comma-separated values and stores it
    ''' in NamedSubQuery, unlike the _IN_List methods, which pass the list unchanged through
    ''' StaticInValues. For example, {"12", "O'K"} becomes '12','O''K'. An empty list adds nothing.
    ''' A Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "UPC_TX"
            crit.op = DataqueryOps.InQuery
            ' s starts as a lone opening quote. After the first value, even an empty one, a
            ' separator is due before the next one.
            Dim s As String = "'"
            Dim isFirst As Boolean = True
            For Each item In values
                If Not isFirst Then s &= "','"
                isFirst = False
                ' A Nothing item becomes '' in the output. Each single quote is doubled so that a
                ' value cannot end its literal early.
                s &= If(item, String.Empty).Replace("'", "''")
            Next
            ' Closes the last literal. A single value "5" gives '5', and a single Nothing item
            ' gives ''.
            s &= "'"

            crit.NamedSubQuery = s

        End If
    End Sub

    ''' <summary>
    ''' Builds the same quoted list as the UPC_TX version, but for Item_ID. The quotes are added
    ''' even though Item_ID is tagged "Decimal" in the other Item_ID methods.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Item_ID"
            crit.op = DataqueryOps.InQuery
            Dim s As String = "'"
            Dim isFirst As Boolean = True
            For Each item In values
                If Not isFirst Then s &= "','"
                isFirst = False
                s &= If(item, String.Empty).Replace("'", "''")
            Next
            s &= "'"

            crit.NamedSubQuery = s

        End If
    End Sub

    ''' <summary>
    ''' Builds the same quoted-list construction for PLU_TX.
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "PLU_TX"
            crit.op = DataqueryOps.InQuery
            Dim s As String = "'"
            Dim isFirst As Boolean = True
            For Each item In values
                If Not isFirst Then s &= "','"
                isFirst = False
                s &= If(item, String.Empty).Replace("'", "''")
            Next
            s &= "'"

            crit.NamedSubQuery = s

        End If
    End Sub

    ''' <summary>
    ''' Adds a condition only for non-blank numeric text whose value is not zero, so "0" and "0.00"
    ''' add nothing. The text is converted to Decimal before it is passed, and the IsNumeric test
    ''' comes first so that the conversion cannot fail.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0) Then
            m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike Equals, this accepts zero, so "0" adds Item_ID &gt; 0. The text itself is passed
    ''' rather than a converted Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then

            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Hands the caller's list to StaticInValues as it stands, with no quoting or escaping. An
    ''' empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input and adds the condition on every call. String.Empty fills the value argument
    ''' that AddCriteria takes.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' A whitespace-only value is skipped, but a value that passes is sent untrimmed, so " abc" is
    ''' matched with its leading space.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Passes True as the fifth argument, as every Contains, StartsWith, EndsWith and EqualsNoCase
    ''' method here does.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only in the extra True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Maps QueryOption to an operator: "C" gives Contains, "E" gives Equals, "SW" gives
    ''' StartsWith, "EW" gives EndsWith and "ENC" gives Equals with True. An empty or Nothing option
    ''' is taken by the "E" branch because that branch is tested first, and VB compares Nothing
    ''' equal to "". Any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                Exit Sub
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                Exit Sub
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                Exit Sub
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                Exit Sub
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the list unchanged, like the Item_ID list version.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Uses the same rule as Item_ID Equals, so a target margin of exactly 0 adds no condition.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0) Then
            m_DataQuery.AddCriteria("Target_Margin_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts zero and negative numbers, for example "-1" gives Target_Margin_NR &gt; -1. The text
    ''' is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then

            m_DataQuery.AddCriteria("Target_Margin_NR", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Hands the values over as strings through StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Target_Margin_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Target_Margin_NR"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Target_Margin_NR_IsNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Target_Margin_NR_IsNotNull()
        m_DataQuery.AddCriteria("Target_Margin_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds an Ingredients_TX condition using the same blank-skipping rule as the Name_TX methods.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains condition on Ingredients_TX with the True argument.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Matches SetWhere_Ingredients_TX_Equals apart from the True argument.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option-code mapping as SetWhere_Name_TX, including "E" taking the empty
    ''' option. An unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.Contains, True)
                Exit Sub
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
                Exit Sub
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.StartsWith, True)
                Exit Sub
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.EndsWith, True)
                Exit Sub
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the list unchanged. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Ingredients_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Skips zero, as the other numeric Equals methods do, and converts the text to Decimal before
    ''' adding.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CType(value, Double) <> 0) Then
            m_DataQuery.AddCriteria("Ingredients_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The GreaterThan form accepts any numeric text, including "0".
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then

            m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", DataqueryOps.GreaterThan)

        End If
    End Sub

    ''' <summary>
    ''' Hands the list to StaticInValues as it stands.
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Ingredients_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ingredients_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate is checked before CType, so the Date conversion cannot throw. The full date and time
    ''' is compared, and TruncDate is not set here, unlike DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form always asks for truncated dates by passing True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A blank StartValue adds nothing. If both values parse as dates, the result is Between start
    ''' and end. If only StartValue parses, for example when EndValue is Nothing, blank or
    ''' unparseable, the result is Equals on the start date alone. If StartValue does not parse,
    ''' nothing is added, even when EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Creat_DT"
                crit.value = CType(StartValue, Date)
                crit.Endvalue = CType(EndValue, Date)
                crit.op = DataqueryOps.Between
                ' Truncation follows the caller's flag in both branches.
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Creat_DT"
                crit.value = CType(StartValue, Date)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Gives the same result as the single-date branch of the Range method with TruncDate forced to
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim crit = m_DataQuery.NewQueryCriteria()
            crit.colname = "Creat_DT"
            crit.value = CType(value, Date)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date that is already typed, so nothing is parsed or checked and the condition is
    ''' always added.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds an unchecked Date condition, like GreaterThan but with LessThan.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Adds the condition on every call, with no input to validate.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds a Creat_BY condition using the same blank-skipping rule as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains condition on Creat_BY with the True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option-code mapping as SetWhere_Name_TX. Empty or Nothing gives plain Equals,
    ''' and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
                Exit Sub
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
                Exit Sub
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
                Exit Sub
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
                Exit Sub
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the list unchanged through StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Creat_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Follows the same IsDate-then-convert rule as SetWhere_Creat_DT_Equals, applied to Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults to truncation by passing True to the three-argument form.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Follows the same rules as the Creat_DT range. A missing or unparseable end value falls back
    ''' to Equals on the start value, and an unparseable start value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Mod_DT"
                crit.value = CType(StartValue, Date)
                crit.Endvalue = CType(EndValue, Date)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Mod_DT"
                crit.value = CType(StartValue, Date)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Always truncates, whatever the Range overloads would default to.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso (Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then
            Dim crit = m_DataQuery.NewQueryCriteria()
            crit.colname = "Mod_DT"
            crit.value = CType(value, Date)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Adds the condition with no validation, since the parameter is already a Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Adds the condition with no validation, since the parameter is already a Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Adds a Mod_BY condition. Whitespace-only input is skipped, and accepted input is passed
    ''' untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same option-code mapping as the other text dispatchers. An unrecognised code leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
                Exit Sub
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
                Exit Sub
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
                Exit Sub
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
                Exit Sub
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Passes the list unchanged. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim crit = DataQuery.NewQueryCriteria
            crit.colname = "Mod_BY"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Accepts any non-blank text, not only particular flag values, and passes it unchanged.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Adds a Contains condition on Activ_YN with the True argument, like the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Activ_YN_Equals only in the True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

End Class
