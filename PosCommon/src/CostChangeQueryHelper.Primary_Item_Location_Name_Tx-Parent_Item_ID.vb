' Builds the WHERE filters of a cost-change query for four columns by adding criteria to the data
' query inherited from BaseQueryHelper. Each method first checks its input. It then calls
' m_DataQuery.AddCriteria with a column name, a value, a type tag and an operator, or, for IN
' lists, takes a criteria object from DataQuery.NewQueryCriteria and fills it in. Each accepted
' call adds one more filter, and calls whose input fails the checks add nothing.
Imports GalriVik

Partial Public Class CostChangeQueryHelper
    Inherits BaseQueryHelper


#Region "Query Where Methods"

#Region " Primary_Item_Location_Name_Tx "

    ''' <summary>
    ''' An empty list adds nothing, while passing Nothing raises a NullReferenceException on
    ''' values.Count. The strings are assigned as given, with no trimming or numeric check.
    ''' </summary>
    Public Sub SetWhere_Primary_Item_Location_Name_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' The criterion object is obtained from the query itself, and only its column,
            ' operator and static value list are set here.
            Dim qCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            qCriteria.colname = "Primary_Item_Location_Name_Tx"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Primary_Item_Location_Name_Tx_IsNull()
        ' String.Empty fills the value slot because a null test has no operand. The "String" tag
        ' matches the one used by the other text filters on this column.
        m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Primary_Item_Location_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Primary_Item_Location_Name_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region ' Primary_Item_Location_Name_Tx

#Region " Secondary_Item_Location_ID "

    Public Sub SetWhere_Secondary_Item_Location_ID_Equals(ByVal value As String)
        ' A value must be non-null, non-blank after trimming, numeric and nonzero. AndAlso
        ' short-circuits, so CDbl only runs on numeric text. For example, "0.00" gives CDbl 0 and
        ' is skipped as no filter, while "42" passes and is stored as the Decimal 42.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Secondary_Item_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, zero is accepted, so "0" adds a greater-than-0 filter. The original
        ' string is passed without CDec, although it is tagged "Decimal".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Secondary_Item_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_ID_IN_List(ByVal values As List(Of String))
        ' Same rules as the other IN lists: an empty list adds nothing, and Nothing throws.
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            qCriteria.colname = "Secondary_Item_Location_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_ID_IsNull()
        ' The numeric column uses the "Decimal" tag even for null tests.
        m_DataQuery.AddCriteria("Secondary_Item_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Secondary_Item_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region ' Secondary_Item_Location_ID

#Region " Secondary_Item_Location_Name_TX "

    Public Sub SetWhere_Secondary_Item_Location_Name_TX_Equals(ByVal value As String)
        ' Only blankness is checked, and the value is passed untrimmed, so " abc " keeps its
        ' spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_Name_TX_Contains(ByVal value As String)
        ' The trailing True argument is passed for Contains, StartsWith, EndsWith and
        ' EqualsNoCase. Plain Equals omits it, so EqualsNoCase differs from Equals only by that
        ' flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' Option codes are "C" for contains, "E" or empty for equals without the flag, "SW" for starts
    ''' with, "EW" for ends with, and "ENC" for equals with the flag. A Nothing QueryOption compares
    ''' equal to "" in VB, so it selects plain equals. Any unlisted code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Secondary_Item_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Secondary_Item_Location_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            qCriteria.colname = "Secondary_Item_Location_Name_TX"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Secondary_Item_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Secondary_Item_Location_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region ' Secondary_Item_Location_Name_TX

#Region " Parent_Item_ID "

    Public Sub SetWhere_Parent_Item_ID_Equals(ByVal value As String)
        ' Follows the same rules as Secondary_Item_Location_ID_Equals. For example, "-5" is
        ' nonzero, so it passes and is stored as the Decimal -5.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then m_DataQuery.AddCriteria("Parent_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
    End Sub

    Public Sub SetWhere_Parent_Item_ID_GreaterThan(ByVal value As String)
        ' Zero is allowed here, and the raw string is passed on unconverted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then m_DataQuery.AddCriteria("Parent_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Parent_Item_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a Nothing list throws.
        If values.Count > 0 Then
            Dim qCriteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria

            qCriteria.colname = "Parent_Item_ID"
            qCriteria.op = GalriVik.DataqueryOps.InQuery
            qCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Parent_Item_ID_IsNull()
        ' The null tests on Parent_Item_ID pass String.Empty with the "Decimal" tag, matching its
        ' other filters.
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Parent_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region ' Parent_Item_ID

#End Region ' Query methods

End Class
