' Builds the filter conditions for an inventory count query by adding criteria to a data query
' object that the base class holds, reached here as m_DataQuery or Me.DataQuery. Each public
' method targets one column. It checks the caller's input and, if the input passes, adds one
' criterion. Input that fails is skipped without an error. No method here removes or replaces an
' earlier criterion, so every accepted call adds to those already set. Text columns get exact,
' contains, starts-with, ends-with and flagged-equals variants plus a dispatcher driven by a short
' option code; date columns get exact, range, truncated and greater-than variants; every column
' has an IsNull method; and one method builds an IN-subquery over count detail rows matched by UPC
' text.
Option Explicit On
Option Strict On

Imports GalriVik
''' <summary>
''' Callers set up a query by calling any number of SetWhere methods on one instance; the query
''' object they fill is used here without being declared in this class.
''' </summary>
Public Class InventoryCountQueryHelper

    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Limits Inventory_Count_ID to the ids a subquery returns: count detail rows joined to the UPC
    ''' table on Item_ID, kept when the UPC text equals the argument and the detail row's Activ_YN
    ''' is "Y". A count therefore matches when any one qualifying detail line carries that UPC. The
    ''' argument is used as given, with no trim or emptiness check.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_ID_IN_SKUorUPC(ByVal UPC As String)
        Dim colCrit As DataQueryCriteria

        colCrit = Me.DataQuery.NewQueryCriteria 'Emulates the column to apply the criteria

        colCrit.colname = "Inventory_Count_ID"
        colCrit.op = DataQueryOps.InQuery
        ' The subquery text has no WHERE clause of its own; the UPC and Activ_YN filters are
        ' supplied as the two sub-criteria attached below.
        colCrit.NamedSubQuery = "Select Inventory_Count_ID from Inventory_Count_Dtl INNER JOIN UPC ON UPC.Item_ID = Inventory_Count_Dtl.Item_ID"


        ' The inner criteria are built with New rather than through the query's factory and reach
        ' the query only through colCrit.NameSubQueryCriteria, which is why their column names
        ' carry the table prefixes used in the subquery.
        Dim colCrit2 As New DataQueryCriteria
        colCrit2.colname = "UPC.UPC_TX"
        colCrit2.op = GalriVik.DataqueryOps._Equals
        colCrit2.value = UPC
        colCrit.NameSubQueryCriteria.Add(colCrit2)

        Dim colCrit3 As New DataQueryCriteria
        ' Qualified with the detail table name because the subquery joins two tables; detail rows
        ' with any other Activ_YN value do not make their count match.
        colCrit3.colname = "Inventory_Count_Dtl.Activ_YN"
        colCrit3.op = GalriVik.DataqueryOps._Equals
        colCrit3.value = "Y"
        colCrit.NameSubQueryCriteria.Add(colCrit3)

    End Sub
#Region "Property Inventory_Count_ID"
    ''' <summary>
    ''' Adds an exact id match only for non-blank numeric text with a non-zero value: "15" adds
    ''' Inventory_Count_ID equal to 15 as a Decimal, while "0", "0.0", "abc" or "   " add nothing,
    ''' so zero means no id filter.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_ID_Equals(ByVal value As String)


        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' CDbl serves only the zero test; the value stored in the criterion is converted
            ' separately with CDec.
            If CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Inventory_Count_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here, and the original string is handed over
    ''' labelled "Decimal" instead of being converted: "0" adds a greater-than-zero criterion.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory_Count_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub


    ''' <summary>
    ''' Takes no input and calls AddCriteria unconditionally; the IsNull operator tests the column
    ''' itself, so the empty value is not a comparison operand.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_ID_IsNull()
        m_DataQuery.AddCriteria("Inventory_Count_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Property Name_TX"
    ''' <summary>
    ''' Trim only decides whether the value is blank; the untrimmed string goes into the criterion,
    ''' so " abc" is matched with its leading space, and a value of only spaces adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a fifth argument of True to
    ''' AddCriteria, which the plain Equals variant leaves out.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Name_TX_Equals only by the trailing True flag the partial-match
    ''' variants also pass.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps an option code to the same AddCriteria calls as the single-purpose methods: "C"
    ''' contains, "E" exact, "SW" starts with, "EW" ends with, "ENC" exact with the True flag. A
    ''' code outside this set, such as "X", adds no criterion and raises no error.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same unconditional IsNull pattern as the other columns; no value is read.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Property Ref_Count_Sts_CD"
    ''' <summary>
    ''' Ref_Count_Sts_CD uses the same five text variants and blank-value rule as Name_TX, so a
    ''' change to the rules for one text column has to be repeated in each region.
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Count_Sts_CD_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Count_Sts_CD_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Count_Sts_CD_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Ref_Count_Sts_CD_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code mapping as SetWhere_Name_TX: an empty or Nothing code gives the plain exact match,
    ''' and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_Count_Sts_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Count_Sts_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Property Inventory_Count_DT"
    ''' <summary>
    ''' The text must pass IsDate before CDate parses it; both follow the current culture, so one
    ''' string can resolve to different days under different regional settings. Text such as "abc"
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Inventory_Count_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Fixes TruncDateField to True, so callers that do not choose get the criterion's TruncDate
    ''' flag set.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Inventory_Count_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Outcomes: a blank or Nothing StartValue adds nothing even when EndValue is a valid date; two
    ''' valid dates give one Between criterion; a valid start with a blank, Nothing or unparseable
    ''' end falls back to an exact match on the start date; an unparseable start adds nothing. The
    ''' criterion is obtained from NewQueryCriteria and filled in place, with no AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim CritObject As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                CritObject.colname = "Inventory_Count_DT"
                CritObject.value = CDate(StartValue)
                ' Start and end are not reordered, so a start later than the end is passed through
                ' as given.
                CritObject.Endvalue = CDate(EndValue)
                CritObject.op = DataqueryOps.Between
                CritObject.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim CritObject As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                CritObject.colname = "Inventory_Count_DT"
                CritObject.value = CDate(StartValue)
                CritObject.op = DataqueryOps._Equals
                CritObject.TruncDate = TruncDateField
                CritObject.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Accepts the same input as SetWhere_Inventory_Count_DT_Equals but builds the criterion
    ''' directly so it can set TruncDate, which is True here regardless of the caller.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_DateTrunc(ByVal value As String)


        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim CritObject As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            CritObject.colname = "Inventory_Count_DT"
            CritObject.value = CDate(value)
            CritObject.op = DataqueryOps._Equals
            CritObject.TruncDate = True
            CritObject.DataType = "DateTime"

        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so nothing is parsed or checked; an unassigned Date argument
    ''' arrives as Date.MinValue and is used as is.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Inventory_Count_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Unconditional IsNull criterion on the count date.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_IsNull()

        m_DataQuery.AddCriteria("Inventory_Count_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Property Creat_DT"
    ''' <summary>
    ''' Creat_DT repeats the Inventory_Count_DT rules exactly, differing only in the column name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same branches as the Inventory_Count_DT range: blank start adds nothing, two dates give
    ''' Between, a lone valid start gives an exact match.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim CritObject As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                CritObject.colname = "Creat_DT"
                CritObject.value = CDate(StartValue)
                CritObject.Endvalue = CDate(EndValue)
                CritObject.op = DataqueryOps.Between
                CritObject.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim CritObject As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                CritObject.colname = "Creat_DT"
                CritObject.value = CDate(StartValue)
                CritObject.op = DataqueryOps._Equals
                CritObject.TruncDate = TruncDateField
                CritObject.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Always sets TruncDate True, unlike the range overload where the caller may pass False.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)


        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim CritObject As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            CritObject.colname = "Creat_DT"
            CritObject.value = CDate(value)
            CritObject.op = DataqueryOps._Equals
            CritObject.TruncDate = True
            CritObject.DataType = "DateTime"

        End If
    End Sub
    ''' <summary>
    ''' No validation; the Date value goes straight into a greater-than criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()

        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Property Creat_BY"
    ''' <summary>
    ''' Creat_BY is a text column with the same blank check and untrimmed value as Name_TX.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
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
    ''' Option codes behave as in SetWhere_Name_TX, including the empty or Nothing code falling to
    ''' the plain exact match.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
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
#End Region
#Region "Property Mod_DT"
    ''' <summary>
    ''' Mod_DT follows the Inventory_Count_DT pattern, including culture-dependent parsing through
    ''' IsDate and CDate.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A valid EndValue alone is ignored; only StartValue decides whether any criterion is built.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim CritObject As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                CritObject.colname = "Mod_DT"
                CritObject.value = CDate(StartValue)
                CritObject.Endvalue = CDate(EndValue)
                CritObject.op = DataqueryOps.Between
                CritObject.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim CritObject As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                CritObject.colname = "Mod_DT"
                CritObject.value = CDate(StartValue)
                CritObject.op = DataqueryOps._Equals
                CritObject.TruncDate = TruncDateField
                CritObject.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same direct construction as the other DateTrunc methods, with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)


        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then

            Dim CritObject As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            CritObject.colname = "Mod_DT"
            CritObject.value = CDate(value)
            CritObject.op = DataqueryOps._Equals
            CritObject.TruncDate = True
            CritObject.DataType = "DateTime"

        End If
    End Sub
    ''' <summary>
    ''' Unvalidated Date argument, as in the other GreaterThan date methods.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
#End Region
#Region "Property Mod_BY"
    ''' <summary>
    ''' Mod_BY is a text column with the same five variants; blank input adds nothing.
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
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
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
    ''' Code mapping identical to the other text dispatchers; unknown codes are skipped without
    ''' error.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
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
#End Region
#Region "Property Activ_YN"
    ''' <summary>
    ''' This filters Activ_YN on the main query, separate from the detail table's Activ_YN that the
    ''' UPC subquery fixes to "Y".
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' A value such as "Y" with code "E" adds a plain exact match; the same value with "C" adds a
    ''' contains criterion carrying the True flag.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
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
#End Region
#Region "Property Status"
    ''' <summary>
    ''' Status is a text column handled exactly like Name_TX, with the same blank-value rule.
    ''' </summary>
    Public Sub SetWhere_Status_Equals(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Status_Contains(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Status_StartsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Status_EndsWith(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Status_EqualsNoCase(ByVal value As String)

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same mapping as the other dispatchers: "C", "E", "SW", "EW", "ENC", with an empty or Nothing
    ''' code giving the plain exact match.
    ''' </summary>
    Public Sub SetWhere_Status(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Status", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull criterion on Status; like every other method here it adds to the
    ''' existing criteria and does not replace them.
    ''' </summary>
    Public Sub SetWhere_Status_IsNull()

        m_DataQuery.AddCriteria("Status", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
#End Region
End Class
