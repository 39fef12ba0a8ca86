Imports GalriVik

Partial Public Class V_ItemQueryHelper
       Inherits BaseQueryHelper

#Region "QueryBy"
#Region "DeleteFromScale_YN"
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for DeleteFromScale_YN EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_DeleteFromScale_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException on Count here, unlike the string
        ' filters, which skip a Nothing value. An empty list creates no criteria object at
        ' all.
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "DeleteFromScale_YN"
            item.op = DataqueryOps.InQuery
            ' The list holds strings even for numeric columns, so values such as {1, 2, 3}
            ' from the remark have to be converted to strings before they are passed in.
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for DeleteFromScale_YN Is Null
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_IsNull()
        ' This takes no input and has no guard, so every call adds a criterion. The value
        ' argument is String.Empty because a null check compares against no value.
        m_DataQuery.AddCriteria("DeleteFromScale_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for DeleteFromScale_YN Is Not Null
    ''' </summary>
    Public Sub SetWhere_DeleteFromScale_YN_IsNotNull()
        ' This has the same shape as IsNull above, and only the operator differs. Calling both
        ' on one column adds two opposing criteria.
        m_DataQuery.AddCriteria("DeleteFromScale_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "CalculateQtyFromPrice_YN"
#Region "Equals"
    ''' <summary>
    ''' Where filter for CalculateQtyFromPrice_YN == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Equals(ByVal value As String)
        ' Every string filter in this class uses this guard. Nothing, "" and whitespace-only
        ' input such as "   " add no criterion, so blank search fields can be passed straight
        ' through. AndAlso stops before Trim when value is Nothing, which avoids a
        ' NullReferenceException. Only the check trims: the untrimmed value is what gets
        ' stored, so " Y" is matched with its leading space.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' This is plain equality with no trailing True argument. That missing argument is
            ' the only difference from the EqualsNoCase variant further down.
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "Contains"
    ''' <summary>
    ''' Where filter for CalculateQtyFromPrice_YN Contains value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_Contains(ByVal value As String)
        ' This is the same blank-input rule as Equals. A whitespace-only value never reaches
        ' the wildcard match, so it cannot turn into a match-everything filter.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' The trailing True is passed here and for StartsWith, EndsWith and EqualsNoCase
            ' alike. Equals is the only string filter that omits it.
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
#End Region
#Region "StartsWith"
    ''' <summary>
    ''' Where filter for CalculateQtyFromPrice_YN StartsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_StartsWith(ByVal value As String)
        ' Blank or Nothing input adds nothing, so a prefix search on an empty box leaves the
        ' query unfiltered on this column.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
#End Region
#Region "EndsWith"
    ''' <summary>
    ''' Where filter for CalculateQtyFromPrice_YN EndsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EndsWith(ByVal value As String)
        ' This follows the same guard as the other string filters. Per its remarks, only
        ' Contains and StartsWith mention the % wildcard, but EndsWith receives the same
        ' trailing True.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
#End Region
#Region "EqualsNoCase"
    ''' <summary>
    ''' Where filter for CalculateQtyFromPrice_YN EqualsNoCase value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_EqualsNoCase(ByVal value As String)
        ' This guard is identical to Equals. The case handling is selected solely by the True
        ' passed below.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' EQUAL is used with True, the same operator as Equals. Changing or dropping that
            ' flag silently turns this into the plain Equals filter.
            m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "QueryOption"
    ''' <summary>
    ''' Where filter for CalculateQtyFromPrice_YN *option* value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">
    '''   <para>Valid options C, E, SW, EW, ENC</para>
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_CalculateQtyFromPrice_YN(ByVal value As String, ByVal QueryOption As String)
        ' The option codes are compared as whole strings. Any code other than C, E, SW, EW or
        ' ENC matches no branch, adds no criterion and raises no error. A Nothing QueryOption
        ' compares equal to String.Empty under VB string rules, so it takes the EQUALS branch.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Decide based on Query Option
            If QueryOption = "C" Then
                ' Forces CONTAINS 
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Forces EQUALS 
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' Forces STARTSWITH 
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' Forces ENDSWITH 
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call, because an empty option is already taken by
                ' the EQUALS branch above. Reordering the branches would change what an empty
                ' option means.
                m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for CalculateQtyFromPrice_YN EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws here instead of being skipped. An empty list builds no
        ' criteria item.
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "CalculateQtyFromPrice_YN"
            item.op = DataqueryOps.InQuery
            ' The values are carried as strings with no type name, unlike AddCriteria, which
            ' receives "String" or "Decimal".
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for CalculateQtyFromPrice_YN Is Null
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNull()
        ' This always adds a criterion, with no input to validate. Note that a stored empty
        ' string is not null, so IsNull and Equals("") never overlap; Equals rejects ""
        ' anyway.
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for CalculateQtyFromPrice_YN Is Not Null
    ''' </summary>
    Public Sub SetWhere_CalculateQtyFromPrice_YN_IsNotNull()
        ' Every call adds one more criterion. Repeated calls are not collapsed by anything
        ' shown here.
        m_DataQuery.AddCriteria("CalculateQtyFromPrice_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "SendSpecialPrices_YN"
#Region "Equals"
    ''' <summary>
    ''' Where filter for SendSpecialPrices_YN == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_SendSpecialPrices_YN_Equals(ByVal value As String)
        ' Nothing, empty or whitespace-only input adds no criterion. The value is stored as
        ' given, without trimming.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "Contains"
    ''' <summary>
    ''' Where filter for SendSpecialPrices_YN Contains value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_SendSpecialPrices_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
#End Region
#Region "StartsWith"
    ''' <summary>
    ''' Where filter for SendSpecialPrices_YN StartsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_SendSpecialPrices_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
#End Region
#Region "EndsWith"
    ''' <summary>
    ''' Where filter for SendSpecialPrices_YN EndsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_SendSpecialPrices_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
#End Region
#Region "EqualsNoCase"
    ''' <summary>
    ''' Where filter for SendSpecialPrices_YN EqualsNoCase value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_SendSpecialPrices_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "QueryOption"
    ''' <summary>
    ''' Where filter for SendSpecialPrices_YN *option* value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">
    '''   <para>Valid options C, E, SW, EW, ENC</para>
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_SendSpecialPrices_YN(ByVal value As String, ByVal QueryOption As String)
        ' This uses the same option table as the other text columns. An unknown code or an
        ' empty value leaves this column unfiltered, with no error.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Decide based on Query Option
            If QueryOption = "C" Then
                ' Forces CONTAINS 
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Forces EQUALS 
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' Forces STARTSWITH 
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' Forces ENDSWITH 
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' This branch is reachable only through "ENC", since String.Empty is already
                ' handled as EQUALS.
                m_DataQuery.AddCriteria("SendSpecialPrices_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for SendSpecialPrices_YN EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_SendSpecialPrices_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws here. An empty list creates no criteria item.
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "SendSpecialPrices_YN"
            item.op = DataqueryOps.InQuery
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for SendSpecialPrices_YN Is Null
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for SendSpecialPrices_YN Is Not Null
    ''' </summary>
    Public Sub SetWhere_SendSpecialPrices_YN_IsNotNull()
        m_DataQuery.AddCriteria("SendSpecialPrices_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "PLU_TX"
#Region "Equals"
    ''' <summary>
    ''' Where filter for PLU_TX == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        ' PLU_TX is a text column, so the PLU is compared as a string. "00123" and "123" are
        ' different values, and no numeric normalising happens here.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "Contains"
    ''' <summary>
    ''' Where filter for PLU_TX Contains value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        ' A whitespace-only PLU adds no criterion. Surrounding spaces in a real PLU are kept
        ' and become part of the pattern.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
#End Region
#Region "StartsWith"
    ''' <summary>
    ''' Where filter for PLU_TX StartsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
#End Region
#Region "EndsWith"
    ''' <summary>
    ''' Where filter for PLU_TX EndsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
#End Region
#Region "EqualsNoCase"
    ''' <summary>
    ''' Where filter for PLU_TX EqualsNoCase value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "QueryOption"
    ''' <summary>
    ''' Where filter for PLU_TX *option* value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">
    '''   <para>Valid options C, E, SW, EW, ENC</para>
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        ' The option dispatch matches the other text columns. A QueryOption of Nothing or ""
        ' selects exact EQUALS for the PLU.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Decide based on Query Option
            If QueryOption = "C" Then
                ' Forces CONTAINS 
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Forces EQUALS 
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' Forces STARTSWITH 
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' Forces ENDSWITH 
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" gets here.
                m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for PLU_TX EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
        ' The PLU values stay as strings, so leading zeros in the list are significant for
        ' matching.
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "PLU_TX"
            item.op = DataqueryOps.InQuery
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for PLU_TX Is Null
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for PLU_TX Is Not Null
    ''' </summary>
    Public Sub SetWhere_PLU_TX_IsNotNull()
        m_DataQuery.AddCriteria("PLU_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "Override_Desc_YN"
#Region "Equals"
    ''' <summary>
    ''' Where filter for Override_Desc_YN == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Override_Desc_YN_Equals(ByVal value As String)
        ' This uses the standard blank-input guard. A value of " " is treated as no filter
        ' rather than as a space to match.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "Contains"
    ''' <summary>
    ''' Where filter for Override_Desc_YN Contains value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_Override_Desc_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
#End Region
#Region "StartsWith"
    ''' <summary>
    ''' Where filter for Override_Desc_YN StartsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_Override_Desc_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
#End Region
#Region "EndsWith"
    ''' <summary>
    ''' Where filter for Override_Desc_YN EndsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Override_Desc_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
#End Region
#Region "EqualsNoCase"
    ''' <summary>
    ''' Where filter for Override_Desc_YN EqualsNoCase value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Override_Desc_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "QueryOption"
    ''' <summary>
    ''' Where filter for Override_Desc_YN *option* value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">
    '''   <para>Valid options C, E, SW, EW, ENC</para>
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Override_Desc_YN(ByVal value As String, ByVal QueryOption As String)
        ' An unrecognised QueryOption such as "e" or "Contains" adds nothing, so the query
        ' runs without a filter on this column.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Decide based on Query Option
            If QueryOption = "C" Then
                ' Forces CONTAINS 
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Forces EQUALS 
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' Forces STARTSWITH 
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' Forces ENDSWITH 
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Override_Desc_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for Override_Desc_YN EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_Override_Desc_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "Override_Desc_YN"
            item.op = DataqueryOps.InQuery
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for Override_Desc_YN Is Null
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for Override_Desc_YN Is Not Null
    ''' </summary>
    Public Sub SetWhere_Override_Desc_YN_IsNotNull()
        m_DataQuery.AddCriteria("Override_Desc_YN", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "Scale_Desc_TX"
#Region "Equals"
    ''' <summary>
    ''' Where filter for Scale_Desc_TX == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scale_Desc_TX_Equals(ByVal value As String)
        ' Descriptions are matched exactly as passed, including inner and surrounding spaces,
        ' because the value is not trimmed.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "Contains"
    ''' <summary>
    ''' Where filter for Scale_Desc_TX Contains value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_Scale_Desc_TX_Contains(ByVal value As String)
        ' Only the emptiness check trims. "  bread " is searched with its spaces intact.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
#End Region
#Region "StartsWith"
    ''' <summary>
    ''' Where filter for Scale_Desc_TX StartsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_Scale_Desc_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
#End Region
#Region "EndsWith"
    ''' <summary>
    ''' Where filter for Scale_Desc_TX EndsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scale_Desc_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
#End Region
#Region "EqualsNoCase"
    ''' <summary>
    ''' Where filter for Scale_Desc_TX EqualsNoCase value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scale_Desc_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "QueryOption"
    ''' <summary>
    ''' Where filter for Scale_Desc_TX *option* value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">
    '''   <para>Valid options C, E, SW, EW, ENC</para>
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scale_Desc_TX(ByVal value As String, ByVal QueryOption As String)
        ' Option codes are compared exactly. Text around a code, such as " C", falls through
        ' every branch.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Decide based on Query Option
            If QueryOption = "C" Then
                ' Forces CONTAINS 
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Forces EQUALS 
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' Forces STARTSWITH 
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' Forces ENDSWITH 
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scale_Desc_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for Scale_Desc_TX EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_Scale_Desc_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException at Count.
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "Scale_Desc_TX"
            item.op = DataqueryOps.InQuery
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for Scale_Desc_TX Is Null
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for Scale_Desc_TX Is Not Null
    ''' </summary>
    Public Sub SetWhere_Scale_Desc_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scale_Desc_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "Wrapped_Tare_Wght_NR"
#Region "Equals"
    ''' <summary>
    ''' Where filter for Wrapped_Tare_Wght_NR == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_Equals(ByVal value As String)
        ' Numeric filters take text input. IsNumeric must run before CDbl, which would throw
        ' InvalidCastException on text such as "abc". Zero counts as no filter: "0", "0.0" or
        ' "-0" add nothing, so this method cannot select rows whose tare is exactly zero.
        ' Example: "1.25" passes and is stored as 1.25D.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec and IsNumeric both follow the current thread culture for decimal and group
            ' separators. A value beyond Decimal's range of about 7.9E+28, such as "1E+30",
            ' passes IsNumeric and CDbl but throws OverflowException here.
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "GreaterThan"
    ''' <summary>
    ''' Greater Than Where filter for Wrapped_Tare_Wght_NR
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        ' Unlike Equals, this guard has no zero check, so "0" is accepted and filters for
        ' tares above zero.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The raw string is passed with the "Decimal" type name, not a CDec result as in
            ' Equals. Text such as " 2 " therefore reaches the criterion untrimmed.
            m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
#End Region
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for Wrapped_Tare_Wght_NR EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        ' Numeric list entries are strings such as "1.5", and nothing here checks that they
        ' are numeric.
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "Wrapped_Tare_Wght_NR"
            item.op = DataqueryOps.InQuery
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for Wrapped_Tare_Wght_NR Is Null
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNull()
        ' This passes "Decimal" as the type to match the other filters on this column, even
        ' though String.Empty is the value argument.
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for Wrapped_Tare_Wght_NR Is Not Null
    ''' </summary>
    Public Sub SetWhere_Wrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Wrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "Unwrapped_Tare_Wght_NR"
#Region "Equals"
    ''' <summary>
    ''' Where filter for Unwrapped_Tare_Wght_NR == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_Equals(ByVal value As String)
        ' The zero rule matches the wrapped tare: "0" adds no criterion, while "0.5" adds
        ' Unwrapped_Tare_Wght_NR = 0.5D.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' Out-of-range input such as "1E+30" throws OverflowException on CDec after
            ' passing the earlier checks.
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "GreaterThan"
    ''' <summary>
    ''' Greater Than Where filter for Unwrapped_Tare_Wght_NR
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_GreaterThan(ByVal value As String)
        ' Zero is allowed here, so "0" keeps only rows whose unwrapped tare is greater than
        ' zero.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The string is handed over as typed, including any spaces or culture-specific
            ' separators.
            m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
#End Region
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for Unwrapped_Tare_Wght_NR EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "Unwrapped_Tare_Wght_NR"
            item.op = DataqueryOps.InQuery
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for Unwrapped_Tare_Wght_NR Is Null
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNull()
        ' This takes no input and is always added. "Decimal" keeps the type name consistent
        ' with Equals and GreaterThan on this column.
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for Unwrapped_Tare_Wght_NR Is Not Null
    ''' </summary>
    Public Sub SetWhere_Unwrapped_Tare_Wght_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unwrapped_Tare_Wght_NR", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "Ingredients_TX"
#Region "Equals"
    ''' <summary>
    ''' Where filter for Ingredients_TX == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ingredients_TX_Equals(ByVal value As String)
        ' Ingredient text must match in full, and the untrimmed value is stored.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "Contains"
    ''' <summary>
    ''' Where filter for Ingredients_TX Contains value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_Ingredients_TX_Contains(ByVal value As String)
        ' Whitespace-only input is skipped, so a blank ingredient search leaves the query
        ' unfiltered.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
#End Region
#Region "StartsWith"
    ''' <summary>
    ''' Where filter for Ingredients_TX StartsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_Ingredients_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
#End Region
#Region "EndsWith"
    ''' <summary>
    ''' Where filter for Ingredients_TX EndsWith value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ingredients_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
#End Region
#Region "EqualsNoCase"
    ''' <summary>
    ''' Where filter for Ingredients_TX EqualsNoCase value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ingredients_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
#End Region
#Region "QueryOption"
    ''' <summary>
    ''' Where filter for Ingredients_TX *option* value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <param name="QueryOption">
    '''   <para>Valid options C, E, SW, EW, ENC</para>
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ingredients_TX(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption values of Nothing or "" mean exact EQUALS, and any unrecognised code
        ' adds nothing.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            ' Decide based on Query Option
            If QueryOption = "C" Then
                ' Forces CONTAINS 
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Forces EQUALS 
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                ' Forces STARTSWITH 
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                ' Forces ENDSWITH 
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this call.
                m_DataQuery.AddCriteria("Ingredients_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
#End Region
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for Ingredients_TX EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_Ingredients_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "Ingredients_TX"
            item.op = DataqueryOps.InQuery
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for Ingredients_TX Is Null
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for Ingredients_TX Is Not Null
    ''' </summary>
    Public Sub SetWhere_Ingredients_TX_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_TX", String.Empty, "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "Ingredients_ID"
#Region "Equals"
    ''' <summary>
    ''' Where filter for Ingredients_ID == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ingredients_ID_Equals(ByVal value As String)
        ' Zero is treated as absent. An ingredient reference of "0" adds no filter, so use
        ' IsNull or IsNotNull to test for a missing reference. Example: "42" becomes 42D.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CDec follows the current culture. Values beyond Decimal's range throw
            ' OverflowException here after passing IsNumeric and CDbl.
            m_DataQuery.AddCriteria("Ingredients_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "GreaterThan"
    ''' <summary>
    ''' Greater Than Where filter for Ingredients_ID
    ''' </summary>
    ''' <param name="value"></param>
    Public Sub SetWhere_Ingredients_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, zero passes, so "0" selects every row whose ID is above zero.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False AndAlso IsNumeric(value) Then
            ' The unconverted string goes in with the "Decimal" type name.
            m_DataQuery.AddCriteria("Ingredients_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
#End Region
#Region "IN_LIST"
    ''' <summary>
    ''' Where filter for Ingredients_ID EQUALS Any values in list
    ''' </summary>
    ''' <param name="values">List of Values</param>
    ''' <remarks>
    ''' Use extension methods to create a values List
    ''' values = {1, 2, 3}.ToList()
    ''' values = {"abc", "def", "ghi"}.ToList()
    ''' </remarks>
    Public Sub SetWhere_Ingredients_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws at Count, and an empty list builds nothing.
        If values.Count > 0 Then
            Dim item As DataQueryCriteria = DataQuery.NewQueryCriteria
            item.colname = "Ingredients_ID"
            item.op = DataqueryOps.InQuery
            item.StaticInValues = values
        End If
    End Sub
#End Region
#Region "IsNull"
    ''' <summary>
    ''' Where filter for Ingredients_ID Is Null
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.ISNULL)
    End Sub

    ''' <summary>
    ''' Where filter for Ingredients_ID Is Not Null
    ''' </summary>
    Public Sub SetWhere_Ingredients_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ingredients_ID", String.Empty, "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#End Region

#Region "Shelf_Life_TX"
#Region "Equals"
    ''' <summary>
    ''' Where filter for Shelf_Life_TX == value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Shelf_Life_TX_Equals(ByVal value As String)
        ' Shelf life is matched as text, so "7" and "07" are distinct values. The untrimmed
        ' value is stored.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
#End Region
#Region "Contains"
    ''' <summary>
    ''' Where filter for Shelf_Life_TX Contains value
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks>Uses % Wild Card to retrieve open ended values</remarks>
    Public Sub SetWhere_Shelf_Life_TX_Contains(ByVal value As String)
        ' Blank or Nothing input adds no criterion. Otherwise the untrimmed text is stored
        ' with the same trailing True as the other Contains filters.
        If value IsNot Nothing AndAlso String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Shelf_Life_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
#End Region
#End Region

#End Region
End Class
