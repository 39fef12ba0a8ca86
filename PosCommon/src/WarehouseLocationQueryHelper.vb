Imports GalriVik
Imports GalriVik.Common
Imports PosCommon.DataBaseHelper
Imports PosCommon.WarehouseLocationQueryHelper
Imports System.ServiceModel

Public Class WarehouseLocationQueryHelper
    Inherits BaseQueryHelper

#Region " Init With KeyValues "
#End Region
#Region " Class GoodsDataAudit "
    ''' <summary>
    ''' Builds the pair (column &lt;&gt; value OR column IS NULL). A plain NotEquals alone would
    ''' drop rows whose type code is NULL, because SQL never counts NULL as different from a value.
    ''' </summary>
    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_NotEquals(ByVal value As String)
        ' A blank or whitespace-only value adds nothing. A value with spaces around it is used
        ' untrimmed, so " A " is compared as " A ".
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=NotEquals
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Ref_Warehouse_Loc_Type_CD"                    'This is the field name to query
            qc1.op = DataQueryOps.NotEqual                                         'This is the query operation
            qc1.value = value                                               'This is the value to search for
            ' StartParen here and EndParen on qc2 keep the OR inside its own group. Criteria added
            ' before or after this method then combine with the whole pair, not with one half of
            ' it.
            qc1.StartParen = True
            ' OR links this criteria to qc2. qc2 carries NONE because it closes the pair.
            qc1.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
            Dim qc2 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc2.colname = "Ref_Warehouse_Loc_Type_CD"                    'This is the field name to query
            ' IsNull takes no operand, so qc2.value is left unset.
            qc2.op = DataQueryOps.IsNull                                         'This is the query operation
            qc2.EndParen = True
            qc2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
        End If

    End Sub
#End Region

    Sub New()
        MyBase.New()
        ' The base constructor has already run, so this replaces any OrderBy it set. Results sort
        ' by Order_NR unless a caller changes OrderBy afterwards.
        Me.OrderBy = "Order_NR"
    End Sub

#Region " Class GoodsDataAudit "
#Region "Warehouse_Location_ID"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Warehouse_Location_ID_Equals(ByVal value As String)
        ' Blank input adds no filter, so an unfilled search box leaves the column unrestricted.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            ' Text that is not numeric is skipped silently rather than reported, so a typo removes
            ' the filter instead of failing the search.
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' Zero means "no filter" here. "0", "0.00" and "-0" all leave the query untouched,
                ' so this method can never search for a zero ID.
                If CDbl(value) = 0 Then Exit Sub
                ' IsNumeric and CDbl accept numbers beyond the Decimal range, such as "1e30". The
                ' Decimal conversion then throws an OverflowException instead of skipping the
                ' filter.
                m_DataQuery.AddCriteria("Warehouse_Location_ID", CType(value, [Decimal]), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=GreaterThan
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' Unlike Equals, zero is accepted here, so "0" adds a greater-than-zero filter.
                ' The value goes on as the original string, not as a Decimal.
                m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, since Count is read first. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Warehouse_Location_ID"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Warehouse_Location_ID_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Warehouse_ID"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' Zero means "no filter" for Warehouse_ID as well. Any value whose CDbl is 0 adds
                ' nothing.
                If CDbl(value) = 0 Then Exit Sub
                ' Values outside the Decimal range pass the IsNumeric gate but can throw at this
                ' conversion.
                m_DataQuery.AddCriteria("Warehouse_ID", CType(value, [Decimal]), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=GreaterThan
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' Zero and negative values are allowed here. The text goes on unconverted.
                m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Warehouse_ID"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Warehouse_ID_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Location_Name_TX"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Contains
            ' The trailing True passed with Contains, StartsWith, EndsWith and EqualsNoCase is the
            ' only argument that separates EqualsNoCase from Equals.
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Starts With
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Ends With
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals No Case
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' These comparisons are exact and case-sensitive. "c" or "sw" match no branch, and any
            ' unlisted option adds no criteria at all.
            If QueryOption = "C" Then                  'Criteria=Contains
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then              'Criteria=Equals
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Criteria=Starts With
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then             'Criteria=Ends With
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Criteria=Equals No Case
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Location_Name_TX"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Location_Name_TX_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Order_NR"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Order_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' A zero Order_NR is treated as no filter, matching the other numeric Equals
                ' methods.
                If CDbl(value) = 0 Then Exit Sub
                m_DataQuery.AddCriteria("Order_NR", CType(value, [Decimal]), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Order_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=GreaterThan
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' Unlike Equals, "0" is kept here and becomes a greater-than-zero filter.
                m_DataQuery.AddCriteria("Order_NR", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Order_NR_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Order_NR"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Order_NR_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Order_NR", String.Empty, "Decimal", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Order_NR_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Order_NR", String.Empty, "Decimal", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Creat_DT"

    '=========== Start All Criteria support date with [TrunsDate] option ==================================
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                       'Criteria=Equals
            ' IsDate and the Date conversion read the text with the current culture. The same
            ' string can give a different day and month under different regional settings.
            If IsDate(value) Then           'Check if value is in date format it is not then this query will error try again.
                ' TruncDate is not set here, unlike DateTrunc. A date-only string becomes midnight
                ' of that day.
                m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataQueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument overload. It always truncates the date, because it passes True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for Nothing. IsDate returns False for a Nothing EndValue,
        ' which sends the call to the single-date branch below.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' A range needs both ends to parse. Start and end are passed in the order given and
            ' are never swapped.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then      'Check if value is in date format it is not then this query will error try again.
                Dim qc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc1.colname = "Creat_DT"
                qc1.value = CType(StartValue, Date)
                qc1.Endvalue = CType(EndValue, Date)
                qc1.op = DataQueryOps.Between
                qc1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc1.colname = "Creat_DT"
                qc1.value = CType(StartValue, Date)
                qc1.op = DataQueryOps._Equals
                qc1.TruncDate = TruncDateField
                qc1.DataType = "DateTime"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Same parsing rules as Equals, but TruncDate is always True here regardless of any caller
    ''' preference.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            If IsDate(value) Then           'Check if value is in date format it is not then this query will error try again.
                Dim qc1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc1.colname = "Creat_DT"
                qc1.value = CType(value, Date)
                qc1.op = DataQueryOps._Equals
                qc1.TruncDate = True
                qc1.DataType = "DateTime"
            End If
        End If
    End Sub
    '=========== End All Criteria support date with [TrunsDate] option ==================================
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)          '<------ Call to make a query criteria for a given column
        ' value is a Date, so nothing is parsed or checked. A Nothing argument arrives as
        ' Date.MinValue and still adds a criteria.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataQueryOps.GreaterThan)    '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)         '<------ Call to make a query criteria for a given column
        ' Pair with GreaterThan for an open range on two criteria. Range builds one Betweens
        ' criteria instead.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataQueryOps.LessThan)          '<--- Add the condition to the Query object
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()        '<------ Call to make a query criteria for a given column
        ' String.Empty only fills the value slot. IsNull needs no operand.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Creat_BY"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Exact match with no trailing flag. Use EqualsNoCase or the "ENC" option for the flagged
        ' variant.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Contains
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Starts With
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Ends With
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals No Case
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same dispatch rules as the Location_Name_TX overload. The match is case-sensitive,
            ' and an unknown option adds nothing.
            If QueryOption = "C" Then                  'Criteria=Contains
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then              'Criteria=Equals
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Criteria=Starts With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then             'Criteria=Ends With
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Criteria=Equals No Case
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Creat_BY"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Mod_DT"

    '=========== Start All Criteria support date with [TrunsDate] option ==================================
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                       'Criteria=Equals
            ' Parsing follows the current culture. Unparseable text adds no filter.
            If IsDate(value) Then           'Check if value is in date format it is not then this query will error try again.
                ' No TruncDate here, so a date-only string is taken as midnight.
                m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataQueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Defaults TruncDateField to True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is tested for Nothing. A Nothing or blank EndValue fails IsDate and
        ' falls to the single-date branch.
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then      'Check if value is in date format it is not then this query will error try again.
                Dim qc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc1.colname = "Mod_DT"
                qc1.value = CType(StartValue, Date)
                qc1.Endvalue = CType(EndValue, Date)
                qc1.op = DataQueryOps.Between
                qc1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim qc1 As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc1.colname = "Mod_DT"
                qc1.value = CType(StartValue, Date)
                qc1.op = DataQueryOps._Equals
                qc1.TruncDate = TruncDateField
                qc1.DataType = "DateTime"
            End If
        End If
    End Sub


    ''' <summary>
    ''' Always truncates, whatever TruncDate the caller might want.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            If IsDate(value) Then           'Check if value is in date format it is not then this query will error try again.
                Dim qc1 As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                qc1.colname = "Mod_DT"
                qc1.value = CType(value, Date)
                qc1.op = DataQueryOps._Equals
                qc1.TruncDate = True
                qc1.DataType = "DateTime"
            End If
        End If
    End Sub
    '=========== End All Criteria support date with [TrunsDate] option ==================================
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)          '<------ Call to make a query criteria for a given column
        ' A Nothing argument arrives as Date.MinValue and still adds a criteria.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataQueryOps.GreaterThan)    '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)         '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataQueryOps.LessThan)          '<--- Add the condition to the Query object
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Mod_BY"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Contains
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Starts With
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Ends With
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals No Case
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Option codes must be upper case. Unknown codes add no criteria.
            If QueryOption = "C" Then                  'Criteria=Contains
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then              'Criteria=Equals
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Criteria=Starts With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then             'Criteria=Ends With
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Criteria=Equals No Case
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Mod_BY"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Activ_YN"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' The flag value is compared exactly as passed, with no case change or trimming.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Contains
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Starts With
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Ends With
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals No Case
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Option codes must be upper case. Unknown codes add no criteria.
            If QueryOption = "C" Then                  'Criteria=Contains
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then              'Criteria=Equals
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Criteria=Starts With
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then             'Criteria=Ends With
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Criteria=Equals No Case
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Activ_YN"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Sale_YN"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Sale_YN_Equals(ByVal value As String)
        ' The flag value is compared exactly as passed, with no case change or trimming.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Sale_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Contains
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Sale_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Starts With
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Sale_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Ends With
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Sale_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals No Case
            m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Sale_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Option codes must be upper case. Unknown codes add no criteria.
            If QueryOption = "C" Then                  'Criteria=Contains
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then              'Criteria=Equals
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Criteria=Starts With
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then             'Criteria=Ends With
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Criteria=Equals No Case
                m_DataQuery.AddCriteria("Sale_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Sale_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Sale_YN"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Sale_YN_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Sale_YN", String.Empty, "String", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Sale_YN_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Sale_YN", String.Empty, "String", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Location_Barcode_TX"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Location_Barcode_TX_Equals(ByVal value As String)
        ' A scanned barcode is matched exactly as passed, including any surrounding spaces,
        ' because only the emptiness test trims.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Location_Barcode_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Contains
            m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Barcode_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Starts With
            m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Barcode_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Ends With
            m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Barcode_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals No Case
            m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Barcode_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Option codes must be upper case. Unknown codes add no criteria.
            If QueryOption = "C" Then                  'Criteria=Contains
                m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then              'Criteria=Equals
                m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Criteria=Starts With
                m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then             'Criteria=Ends With
                m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Criteria=Equals No Case
                m_DataQuery.AddCriteria("Location_Barcode_TX", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Location_Barcode_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Location_Barcode_TX"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Location_Barcode_TX_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Location_Barcode_TX", String.Empty, "String", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Location_Barcode_TX_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Location_Barcode_TX", String.Empty, "String", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Loc_Row_ID"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Loc_Row_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' A zero row number is treated as no filter, so row 0 cannot be searched for with
                ' Equals.
                If CDbl(value) = 0 Then Exit Sub
                ' Values outside the Decimal range can throw here, even though they pass
                ' IsNumeric.
                m_DataQuery.AddCriteria("Loc_Row_ID", CType(value, [Decimal]), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Loc_Row_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=GreaterThan
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' "0" is kept here and filters for rows above zero.
                m_DataQuery.AddCriteria("Loc_Row_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Loc_Row_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Loc_Row_ID"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Loc_Row_ID_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Loc_Row_ID", String.Empty, "Decimal", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Loc_Row_ID_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Loc_Row_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Loc_Level_ID"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Loc_Level_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' A zero level number is treated as no filter, so level 0 cannot be searched for
                ' with Equals.
                If CDbl(value) = 0 Then Exit Sub
                ' Values outside the Decimal range can throw here, even though they pass
                ' IsNumeric.
                m_DataQuery.AddCriteria("Loc_Level_ID", CType(value, [Decimal]), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Loc_Level_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=GreaterThan
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' "0" is kept here and filters for levels above zero.
                m_DataQuery.AddCriteria("Loc_Level_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Loc_Level_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Loc_Level_ID"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Loc_Level_ID_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Loc_Level_ID", String.Empty, "Decimal", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Loc_Level_ID_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Loc_Level_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Loc_Bin_ID"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Loc_Bin_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' A zero bin number is treated as no filter, so bin 0 cannot be searched for with
                ' Equals.
                If CDbl(value) = 0 Then Exit Sub
                ' Values outside the Decimal range can throw here, even though they pass
                ' IsNumeric.
                m_DataQuery.AddCriteria("Loc_Bin_ID", CType(value, [Decimal]), "Decimal", DataQueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Loc_Bin_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=GreaterThan
            If IsNumeric(value) Then                                            'Check if value is numeric it is not then this query will error try again.
                ' "0" is kept here and filters for bins above zero.
                m_DataQuery.AddCriteria("Loc_Bin_ID", value, "Decimal", DataQueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Loc_Bin_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Loc_Bin_ID"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Loc_Bin_ID_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Loc_Bin_ID", String.Empty, "Decimal", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Loc_Bin_ID_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Loc_Bin_ID", String.Empty, "Decimal", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub
#End Region

#Region "Ref_Warehouse_Loc_Type_CD"

    '=========== All Criteria support ==================================
    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals
            ' Rows with a NULL type code never match this.
            ' SetWhere_Ref_Warehouse_Loc_Type_CD_NotEquals includes them on purpose.
            m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Contains
            m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Starts With
            m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Ends With
            m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then                                         'Criteria=Equals No Case
            m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps._Equals, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Option codes must be upper case. Unknown codes add no criteria.
            If QueryOption = "C" Then                  'Criteria=Contains
                m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then              'Criteria=Equals
                m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then             'Criteria=Starts With
                m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then             'Criteria=Ends With
                m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then           'Criteria=Equals No Case
                m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing. An empty list adds no criteria.
        If values.Count > 0 Then
            Dim qc1 As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria'<------ Started a new query criteria
            qc1.colname = "Ref_Warehouse_Loc_Type_CD"                    'This is the field name to query
            qc1.op = DataQueryOps.InQuery                                         'This is the query operation
            qc1.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_IsNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", String.Empty, "String", DataQueryOps.IsNull)  '<--- Add the condition to the Query object
    End Sub
    Public Sub SetWhere_Ref_Warehouse_Loc_Type_CD_IsNotNull()        '<------ Call to make a query criteria for a given column
        m_DataQuery.AddCriteria("Ref_Warehouse_Loc_Type_CD", String.Empty, "String", DataQueryOps.IsNotNull)  '<--- Add the condition to the Query object
    End Sub

#End Region
#End Region


End Class
