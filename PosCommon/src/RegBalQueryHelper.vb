' Builds filter conditions for a query over a table with Reg_Bal_ID, Reg_Bal_Summary_ID, numeric,
' date and text columns by putting criteria on the inherited DataQuery, one method per column and
' comparison. A caller constructs the helper, which sets the default sort column, then calls any
' mix of the SetWhere methods. Most of these methods quietly add nothing when given blank or
' unparseable text, so a search screen can pass every field through without checking it first.
' Numeric columns get criteria tagged "Decimal", date columns "DateTime" and text columns
' "String", and one method builds a nested subquery filter on Reg_Bal_Summary instead of a plain
' column test.
Option Strict On
Imports System
Imports GalriVik

'------------------------------------------------------------------------------
' Class:	RegBalQueryHelper
' Parent:	BaseQueryHelper
' Purpose:	This will contain any sub queries needed to build easily
'------------------------------------------------------------------------------

Public Class RegBalQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Limits this query's Reg_Bal_Summary_ID to the IDs returned by a named subquery on
    ''' Reg_Bal_Summary, and narrows that subquery by Trans_DT between the two values and, when
    ''' StoreID is positive, by Store_ID. StartValue and EndValue are passed on as the raw strings
    ''' with no blank or date check, unlike the other range methods in this class.
    ''' </summary>
    Public Sub SetWhereIsInRegBalSummary_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal StoreID As String)
        Dim qc As GalriVik.DataQueryCriteria
        ' qc comes from the query's NewQueryCriteria, while qc2 and qc3 below are created with New
        ' and attached only to qc.NameSubQueryCriteria, so they filter rows of the subquery, not
        ' this table.
        qc = Me.DataQuery.NewQueryCriteria()
        qc.colname = "Reg_Bal_Summary_ID"
        qc.op = DataqueryOps.InQuery
        qc.NamedSubQuery = "Select Reg_Bal_Summary_ID from Reg_Bal_Summary"
        Dim qc2 As GalriVik.DataQueryCriteria
        qc2 = New GalriVik.DataQueryCriteria
        qc2.colname = "Trans_DT"
        qc2.op = DataqueryOps.Between
        qc2.value = StartValue
        qc2.Endvalue = EndValue
        qc.NameSubQueryCriteria.Add(qc2)
        ' StoreID must be numeric text, since a value such as "abc" makes CDbl raise an exception.
        ' Example: "0" or "-3" leaves every store in the subquery, while "12" adds Store_ID = "12"
        ' inside it.
        If CDbl(StoreID) > 0 Then
            Dim qc3 As GalriVik.DataQueryCriteria
            qc3 = New GalriVik.DataQueryCriteria
            qc3.colname = "Store_ID"
            qc3.op = DataqueryOps._Equals
            qc3.value = StoreID
            qc.NameSubQueryCriteria.Add(qc3)
        End If
    End Sub

    ''' <summary>
    ''' Sets Reg_No_NR as the default sort; because the constructor assigns it, a different order
    ''' has to be set on OrderBy after the object is created.
    ''' </summary>
    Public Sub New()
        Me.OrderBy = "Reg_No_NR"
    End Sub

#Region "Field Queries"

#Region "Field Reg_Bal_ID"
    ''' <summary>
    ''' Adds Reg_Bal_ID = value only for non-blank numeric text that is not zero, so zero works as
    ''' "no filter". Example: "42" adds = 42D, while "0", "0.00", "   " or "x" add nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_Equals(ByVal value As String)
        ' AndAlso stops the Trim call from running on Nothing, and Trim is used only for the blank
        ' test; the untrimmed value goes on to IsNumeric.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                ' IsNumeric has already accepted the text, so CDbl and CDec get parseable input;
                ' CDbl serves only the zero test, and the criterion is given the CDec result.
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Reg_Bal_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals method there is no zero check and the original string is passed, not a
    ''' converted Decimal: "0" adds Reg_Bal_ID &gt; "0" tagged as Decimal.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Reg_Bal_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN criterion from the caller's list of strings. An empty list adds nothing, and a
    ''' Nothing list raises an exception at values.Count. The criterion is obtained from
    ''' NewQueryCriteria and only filled in here, with no AddCriteria call.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Reg_Bal_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input and always adds its criterion, with String.Empty in the value slot; the
    ''' IsNotNull method below follows the same pattern.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Bal_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Reg_Bal_Summary_ID"
    ''' <summary>
    ''' Same guard as Reg_Bal_ID: "1005" adds Reg_Bal_Summary_ID = 1005D, and "0" leaves the column
    ''' unfiltered.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Summary_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Negative text passes IsNumeric and is not screened, so "-1" adds Reg_Bal_Summary_ID &gt;
    ''' "-1".
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Summary_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same IN pattern as Reg_Bal_ID; this filters by a fixed list, whereas
    ''' SetWhereIsInRegBalSummary_Trans_DT_Range filters the same column through a subquery.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Summary_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Reg_Bal_Summary_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' No input and no guard; the criterion is added on every call.
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Summary_ID_IsNull()
        m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_Bal_Summary_ID_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Summary_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Reg_No_NR"
    ''' <summary>
    ''' Equality on the column that the constructor also sorts by. "3" adds Reg_No_NR = 3D; blank,
    ''' non-numeric or zero text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Reg_No_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any numeric text, zero included, is sent as the original string.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Reg_No_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The strings are passed as they are; nothing here checks that they are numeric, even though
    ''' the column's other criteria carry the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Reg_No_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion; String.Empty fills the value slot.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Reg_No_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Pos_Sales_NR"
    ''' <summary>
    ''' The Decimal conversion keeps fractions: "19.95" adds Pos_Sales_NR = 19.95D, while "0.0" is
    ''' treated as blank because CDbl gives 0.
    ''' </summary>
    Public Sub SetWhere_Pos_Sales_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Pos_Sales_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' "19.95" here adds Pos_Sales_NR &gt; "19.95" as text carrying the Decimal tag, not a
    ''' converted number.
    ''' </summary>
    Public Sub SetWhere_Pos_Sales_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Pos_Sales_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is skipped; a list with entries becomes the criterion's StaticInValues
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Pos_Sales_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Pos_Sales_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Pos_Sales_NR_IsNull()
        m_DataQuery.AddCriteria("Pos_Sales_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Pos_Sales_NR_IsNotNull()
        m_DataQuery.AddCriteria("Pos_Sales_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Start_Cash_NR"
    ''' <summary>
    ''' Because zero is treated as "no filter", this method cannot ask for Start_Cash_NR equal to
    ''' zero; "0" adds nothing and "150" adds = 150D.
    ''' </summary>
    Public Sub SetWhere_Start_Cash_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Start_Cash_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero is accepted here: "0" adds Start_Cash_NR &gt; "0".
    ''' </summary>
    Public Sub SetWhere_Start_Cash_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Start_Cash_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same IN pattern; a Nothing list raises an exception at values.Count.
    ''' </summary>
    Public Sub SetWhere_Start_Cash_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Start_Cash_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Start_Cash_NR_IsNull()
        m_DataQuery.AddCriteria("Start_Cash_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Start_Cash_NR_IsNotNull()
        m_DataQuery.AddCriteria("Start_Cash_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Over_Short_NR"
    ''' <summary>
    ''' Negative amounts pass the non-zero test: "-2.50" adds Over_Short_NR = -2.50D, while "0" adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Over_Short_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Over_Short_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' "-5" adds Over_Short_NR &gt; "-5", passed as the original string.
    ''' </summary>
    Public Sub SetWhere_Over_Short_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Over_Short_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filters by a fixed set of values given as strings; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Over_Short_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Over_Short_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion, with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Over_Short_NR_IsNull()
        m_DataQuery.AddCriteria("Over_Short_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Over_Short_NR_IsNotNull()
        m_DataQuery.AddCriteria("Over_Short_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Mfg_Discnt_NR"
    ''' <summary>
    ''' "1.25" adds Mfg_Discnt_NR = 1.25D; blank, non-numeric or zero text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_Discnt_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Mfg_Discnt_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' No zero check, so "0" adds Mfg_Discnt_NR &gt; "0".
    ''' </summary>
    Public Sub SetWhere_Mfg_Discnt_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Mfg_Discnt_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same IN pattern as the other numeric columns.
    ''' </summary>
    Public Sub SetWhere_Mfg_Discnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Mfg_Discnt_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mfg_Discnt_NR_IsNull()
        m_DataQuery.AddCriteria("Mfg_Discnt_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Discnt_NR_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Discnt_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Mfg_Discnt_Adj_NR"
    ''' <summary>
    ''' Same guard as the other numeric equals methods: "-0.75" adds Mfg_Discnt_Adj_NR = -0.75D,
    ''' since only an exact zero is skipped.
    ''' </summary>
    Public Sub SetWhere_Mfg_Discnt_Adj_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Mfg_Discnt_Adj_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The string is passed unconverted once IsNumeric accepts it.
    ''' </summary>
    Public Sub SetWhere_Mfg_Discnt_Adj_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Mfg_Discnt_Adj_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list adds nothing; otherwise the list becomes the IN values as given.
    ''' </summary>
    Public Sub SetWhere_Mfg_Discnt_Adj_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Mfg_Discnt_Adj_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mfg_Discnt_Adj_NR_IsNull()
        m_DataQuery.AddCriteria("Mfg_Discnt_Adj_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Discnt_Adj_NR_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Discnt_Adj_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Tax_NR"
    ''' <summary>
    ''' "8.25" adds Tax_NR = 8.25D; "0" and "0.000" are both skipped because CDbl gives 0 for each.
    ''' </summary>
    Public Sub SetWhere_Tax_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Tax_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative text are both accepted and sent as strings.
    ''' </summary>
    Public Sub SetWhere_Tax_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Tax_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same IN pattern; the criterion is configured on the object NewQueryCriteria returns.
    ''' </summary>
    Public Sub SetWhere_Tax_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Tax_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax_NR_IsNull()
        m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax_NR_IsNotNull()
        m_DataQuery.AddCriteria("Tax_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Sales_NR"
    ''' <summary>
    ''' Blank, whitespace-only, non-numeric or zero text adds nothing; "1200" adds Sales_NR = 1200D.
    ''' </summary>
    Public Sub SetWhere_Sales_NR_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Sales_NR", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' "1200" adds Sales_NR &gt; "1200" with the Decimal tag.
    ''' </summary>
    Public Sub SetWhere_Sales_NR_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Sales_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same IN pattern as the other numeric columns.
    ''' </summary>
    Public Sub SetWhere_Sales_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Sales_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Sales_NR_IsNull()
        m_DataQuery.AddCriteria("Sales_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Sales_NR_IsNotNull()
        m_DataQuery.AddCriteria("Sales_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Trans_Count_Nr"
    ''' <summary>
    ''' Fractional text is not rejected: "2.5" passes IsNumeric and adds Trans_Count_Nr = 2.5D.
    ''' </summary>
    Public Sub SetWhere_Trans_Count_Nr_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("Trans_Count_Nr", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' "0" is allowed and adds Trans_Count_Nr &gt; "0".
    ''' </summary>
    Public Sub SetWhere_Trans_Count_Nr_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("Trans_Count_Nr", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' An empty list is skipped; a Nothing list raises an exception at values.Count.
    ''' </summary>
    Public Sub SetWhere_Trans_Count_Nr_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Trans_Count_Nr"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Trans_Count_Nr_IsNull()
        m_DataQuery.AddCriteria("Trans_Count_Nr", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Trans_Count_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Trans_Count_Nr", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field OverShortPerTran"
    ''' <summary>
    ''' A non-zero fraction such as "0.05" passes the zero test and adds OverShortPerTran = 0.05D.
    ''' </summary>
    Public Sub SetWhere_OverShortPerTran_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("OverShortPerTran", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Any numeric text, zero included, is passed as the original string.
    ''' </summary>
    Public Sub SetWhere_OverShortPerTran_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("OverShortPerTran", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same IN pattern; the strings are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_OverShortPerTran_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "OverShortPerTran"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion; the IsNotNull method below differs only in its operator.
    ''' </summary>
    Public Sub SetWhere_OverShortPerTran_IsNull()
        m_DataQuery.AddCriteria("OverShortPerTran", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_OverShortPerTran_IsNotNull()
        m_DataQuery.AddCriteria("OverShortPerTran", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Creat_DT"
    ''' <summary>
    ''' IsDate screens the text first, so CDate gets parseable input; both parse by the current
    ''' culture's date format. This goes through AddCriteria without setting TruncDate, whereas the
    ''' DateTrunc method below sets TruncDate to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) = True Then
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form sets TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' There are three outcomes. If both texts are dates, a Between runs from StartValue to
    ''' EndValue; if only StartValue is a date, an equals on StartValue is added and EndValue is
    ''' ignored; if StartValue is blank or not a date, nothing is added even when EndValue is a
    ''' valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so an EndValue of Nothing or a blank one falls
            ' through to the single-date branch rather than failing.
            If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                Dim NewNode As GalriVik.DataQueryCriteria
                NewNode = m_DataQuery.NewQueryCriteria()
                NewNode.colname = "Creat_DT"
                NewNode.value = CDate(StartValue)
                NewNode.Endvalue = CDate(EndValue)
                NewNode.op = DataqueryOps.Between
                ' TruncDateField goes to the criterion unchanged; only the single-date branch
                ' below also sets DataType to "DateTime".
                NewNode.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) = True Then
                Dim NewNode As GalriVik.DataQueryCriteria
                NewNode = m_DataQuery.NewQueryCriteria()
                NewNode.colname = "Creat_DT"
                NewNode.value = CDate(StartValue)
                NewNode.op = DataqueryOps._Equals
                NewNode.TruncDate = TruncDateField
                NewNode.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Adds an equals on the parsed date with TruncDate forced to True, the same criterion the
    ''' range method's single-date branch builds with its default flag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) = True Then
                Dim NewNode As GalriVik.DataQueryCriteria
                NewNode = m_DataQuery.NewQueryCriteria()
                NewNode.colname = "Creat_DT"
                NewNode.value = CDate(value)
                NewNode.op = DataqueryOps._Equals
                NewNode.TruncDate = True
                NewNode.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing or blank check and the criterion is
    ''' added on every call.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Like GreaterThan, this needs an already-typed Date and adds a LessThan criterion
    ''' unconditionally.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds the criterion, with String.Empty as the value and the DateTime tag.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Creat_BY"
    ''' <summary>
    ''' Plain equals; it passes no fifth argument, whereas the Contains, StartsWith, EndsWith and
    ''' EqualsNoCase methods pass True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Whitespace-only text adds nothing, but the untrimmed value is what gets sent, so " ab" keeps
    ''' its leading space in the Contains test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Contains, with the StartsWith operator and the True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Contains, with the EndsWith operator and the True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the match by code: "C" gives contains, "E" or an empty code gives plain equals, "SW"
    ''' gives starts-with, "EW" gives ends-with and "ENC" gives equals with the True argument. An
    ''' empty code is taken by the "E" branch before "ENC" is tested, and any other code, such as
    ''' "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A Nothing QueryOption compares equal to String.Empty under VB string comparison, so
            ' it also reaches the "E" branch.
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
    ''' Same IN pattern, using the text values as given.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion, with String.Empty as the value and the String tag.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Mod_DT"
    ''' <summary>
    ''' Exact DateTime match on Mod_DT once IsDate accepts the text; blank or unparseable text adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) = True Then
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form sets TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three outcomes as the Creat_DT range method: both dates give a Between, only a valid
    ''' StartValue gives an equals, and a blank or invalid StartValue adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                Dim NewNode As GalriVik.DataQueryCriteria
                NewNode = m_DataQuery.NewQueryCriteria()
                NewNode.colname = "Mod_DT"
                NewNode.value = CDate(StartValue)
                NewNode.Endvalue = CDate(EndValue)
                NewNode.op = DataqueryOps.Between
                NewNode.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) = True Then
                Dim NewNode As GalriVik.DataQueryCriteria
                NewNode = m_DataQuery.NewQueryCriteria()
                NewNode.colname = "Mod_DT"
                NewNode.value = CDate(StartValue)
                NewNode.op = DataqueryOps._Equals
                NewNode.TruncDate = TruncDateField
                NewNode.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equals on Mod_DT with TruncDate forced to True and the DateTime tag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) = True Then
                Dim NewNode As GalriVik.DataQueryCriteria
                NewNode = m_DataQuery.NewQueryCriteria()
                NewNode.colname = "Mod_DT"
                NewNode.value = CDate(value)
                NewNode.op = DataqueryOps._Equals
                NewNode.TruncDate = True
                NewNode.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, so it is added without any blank or parse check.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Takes a Date and adds the LessThan criterion on every call.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds the criterion, with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Mod_BY"
    ''' <summary>
    ''' Plain equals with no fifth argument; the no-case variant below adds True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The blank test trims, but the value is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Contains, with the StartsWith operator.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Contains, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same codes as SetWhere_Creat_BY: "C", "E" or empty, "SW", "EW", "ENC"; an empty code takes
    ''' the plain equals branch and an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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
    ''' Same IN pattern; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field User_ID"
    ''' <summary>
    ''' Same numeric guard as the ID columns: "7" adds User_ID = 7D, while blank, non-numeric or "0"
    ''' leaves User_ID unfiltered.
    ''' </summary>
    Public Sub SetWhere_User_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                If CDbl(value) <> 0D Then
                    m_DataQuery.AddCriteria("User_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' "0" is accepted and adds User_ID &gt; "0" as the original string.
    ''' </summary>
    Public Sub SetWhere_User_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) = True Then
                m_DataQuery.AddCriteria("User_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same IN pattern; a Nothing list raises an exception at values.Count.
    ''' </summary>
    Public Sub SetWhere_User_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "User_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion, with String.Empty as the value.
    ''' </summary>
    Public Sub SetWhere_User_ID_IsNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_User_ID_IsNotNull()
        m_DataQuery.AddCriteria("User_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Memo_TX"
    ''' <summary>
    ''' Plain equals with no fifth argument; whitespace-only text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Memo_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the True argument; the value is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Memo_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Contains, with the StartsWith operator.
    ''' </summary>
    Public Sub SetWhere_Memo_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same guard as Contains, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Memo_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Memo_TX_Equals only by the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Memo_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code dispatch as the other text columns; because "E" is tested before "ENC", an empty
    ''' code gives the plain equals, and codes such as "X" add nothing.
    ''' </summary>
    Public Sub SetWhere_Memo_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Memo_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same IN pattern, using the list of texts as given.
    ''' </summary>
    Public Sub SetWhere_Memo_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As GalriVik.DataQueryCriteria
            qc = Me.DataQuery.NewQueryCriteria()
            qc.colname = "Memo_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds the criterion, with String.Empty as the value and the String tag.
    ''' </summary>
    Public Sub SetWhere_Memo_TX_IsNull()
        m_DataQuery.AddCriteria("Memo_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Memo_TX_IsNotNull()
        m_DataQuery.AddCriteria("Memo_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region

#Region "Field Last_Calculated_DT"
    ''' <summary>
    ''' Exact DateTime match on Last_Calculated_DT after IsDate accepts the text.
    ''' </summary>
    Public Sub SetWhere_Last_Calculated_DT_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) = True Then
                m_DataQuery.AddCriteria("Last_Calculated_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form sets TruncDateField to True.
    ''' </summary>
    Public Sub SetWhere_Last_Calculated_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Last_Calculated_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Same three outcomes as the other range methods: Between when both parse, equals on
    ''' StartValue when only it parses, and nothing when StartValue is blank or invalid.
    ''' </summary>
    Public Sub SetWhere_Last_Calculated_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If Not StartValue Is Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            If IsDate(StartValue) = True AndAlso IsDate(EndValue) = True Then
                Dim NewNode As GalriVik.DataQueryCriteria
                NewNode = m_DataQuery.NewQueryCriteria()
                NewNode.colname = "Last_Calculated_DT"
                NewNode.value = CDate(StartValue)
                NewNode.Endvalue = CDate(EndValue)
                NewNode.op = DataqueryOps.Between
                NewNode.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) = True Then
                Dim NewNode As GalriVik.DataQueryCriteria
                NewNode = m_DataQuery.NewQueryCriteria()
                NewNode.colname = "Last_Calculated_DT"
                NewNode.value = CDate(StartValue)
                NewNode.op = DataqueryOps._Equals
                NewNode.TruncDate = TruncDateField
                NewNode.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equals on Last_Calculated_DT with TruncDate forced to True and the DateTime tag.
    ''' </summary>
    Public Sub SetWhere_Last_Calculated_DT_DateTrunc(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) = True Then
                Dim NewNode As GalriVik.DataQueryCriteria
                NewNode = m_DataQuery.NewQueryCriteria()
                NewNode.colname = "Last_Calculated_DT"
                NewNode.value = CDate(value)
                NewNode.op = DataqueryOps._Equals
                NewNode.TruncDate = True
                NewNode.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Takes a Date, so the criterion is added without parsing or a blank check.
    ''' </summary>
    Public Sub SetWhere_Last_Calculated_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Calculated_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Takes a Date and always adds the LessThan criterion.
    ''' </summary>
    Public Sub SetWhere_Last_Calculated_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Last_Calculated_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Always adds the criterion, with String.Empty as the value; IsNotNull below differs only in
    ''' its operator.
    ''' </summary>
    Public Sub SetWhere_Last_Calculated_DT_IsNull()
        m_DataQuery.AddCriteria("Last_Calculated_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Last_Calculated_DT_IsNotNull()
        m_DataQuery.AddCriteria("Last_Calculated_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

#End Region
End Class
