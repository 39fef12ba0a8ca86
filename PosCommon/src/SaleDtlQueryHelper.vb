Imports GalriVik
''' <summary>
''' Search helper for sale line items. Each SetWhere method adds criteria to the inherited DataQuery
''' through m_DataQuery or Me.DataQuery. Most return without adding anything when the input is
''' Nothing, blank, or not of the column's type.
''' </summary>
Public Class SaleDtlQueryHelper
    Inherits GalriVik.BaseQueryHelper
    Public sub New()

    End Sub
    ''' <summary>
    ''' Don't include categories that are excluded from reports
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_NOT_IN_Exclude_From_Report()
        ' Lines are kept only when their Category_ID is not among the categories returned by the
        ' subquery below. With NOT IN, a line whose Category_ID is null is dropped too, because
        ' the SQL test on a null gives unknown rather than true.
        Dim catcrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        catcrit.colname = "Category_ID"
        catcrit.op = GalriVik.DataqueryOps.NotInQuery
        catcrit.NamedSubQuery = "SELECT Category_ID FROM Category"
        ' Built with New rather than NewQueryCriteria, so it is attached only to the subquery
        ' through NameSubQueryCriteria and does not filter the line items directly.
        Dim excludereports As GalriVik.DataQueryCriteria = New DataQueryCriteria()
        excludereports.colname = "Exclude_From_Report_YN"
        excludereports.op = DataqueryOps._Equals
        excludereports.value = "Y"
        catcrit.NameSubQueryCriteria.Add(excludereports)
        ' Only active categories feed the exclusion list. The lines of an inactive category that
        ' is flagged for exclusion therefore still appear.
        Dim activecrit As GalriVik.DataQueryCriteria = New DataQueryCriteria()
        activecrit.colname = "Activ_YN"
        activecrit.op = DataqueryOps._Equals
        activecrit.value = "Y"
        catcrit.NameSubQueryCriteria.Add(activecrit)

    End Sub
    ''' <summary>
    ''' Keeps lines whose sale has the given Void_YN value and is active. The value is passed into
    ''' the subquery as given, with no blank check, so an empty string is compared as it is.
    ''' </summary>
    Public Sub SetWhereIsSale_Void_YN(ByVal value As String)
        Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        crit.colname = "Sale_ID"
        crit.op = GalriVik.DataqueryOps.InQuery
        crit.NamedSubQuery = "Select Sale_ID from Sale"
        ' Subquery criteria are created with New so they stay inside the Sale subquery and are not
        ' applied to Sale_Dtl columns.
        Dim se As GalriVik.DataQueryCriteria = New DataQueryCriteria()
        se.colname = "Void_YN"
        se.op = DataqueryOps._Equals
        se.value = value
        crit.NameSubQueryCriteria.Add(se)
        Dim sa As GalriVik.DataQueryCriteria = New DataQueryCriteria()
        ' Qualified with Sale, the table the subquery reads.
        sa.colname = "Sale.Activ_YN"
        sa.op = DataqueryOps._Equals
        sa.value = "Y"
        crit.NameSubQueryCriteria.Add(sa)


    End Sub
    ''' <summary>
    '''  the where clause is like this = Sale_ID in (SELECT Sale_ID FROM Sale WHERE
    '''  Reg_Num_NR=@Reg_Num_NR)
    ''' </summary>
    ''' <param name="value"></param>
    ''' <remarks></remarks>
    Public Sub SetWhereSale_Reg_Num_NR_Equals(value As String)
        ' Unlike the customer filter, this one does not limit the sales to active or non-voided
        ' ones, and the value is not checked for blank input.
        Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        crit.colname = "Sale_ID"
        crit.op = GalriVik.DataqueryOps.InQuery
        crit.NamedSubQuery = "Select Sale_ID from Sale"

        Dim se As GalriVik.DataQueryCriteria = New DataQueryCriteria()
        se.colname = "Reg_Num_NR"
        se.op = DataqueryOps._Equals
        se.value = value
        crit.NameSubQueryCriteria.Add(se)

    End Sub


    ''' <summary>
    ''' Keeps lines of sales recorded under the given Users_UserID. As with the register filter,
    ''' inactive and voided sales are not excluded.
    ''' </summary>
    Public Sub SetWhereSale_Users_UserID_Equals(value As String)

        Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
        crit.colname = "Sale_ID"
        crit.op = GalriVik.DataqueryOps.InQuery
        crit.NamedSubQuery = "Select Sale_ID from Sale"
        Dim cashier As GalriVik.DataQueryCriteria = New DataQueryCriteria()
        cashier.colname = "Users_UserID"
        cashier.op = DataqueryOps._Equals
        cashier.value = value
        crit.NameSubQueryCriteria.Add(cashier)
       
    End Sub
    ''' <summary>
    ''' Keeps lines of the customer's sales, but only sales that are active and not voided. All
    ''' three tests sit in the same Sale subquery.
    ''' </summary>
    Public Sub SetWhereSaleEqualCustID(value As String)
      
            Dim crit As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Sale_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.NamedSubQuery = "Select Sale_ID from Sale"
            Dim se As GalriVik.DataQueryCriteria = New DataQueryCriteria()
            se.colname = "Cust_ID"
            se.op = DataqueryOps._Equals
            se.value = value
            crit.NameSubQueryCriteria.Add(se)

            ' Without this test, lines of inactive sales for the customer would be returned.
            Dim sa As GalriVik.DataQueryCriteria = New DataQueryCriteria()
            sa.colname = "Sale.Activ_YN"
            sa.op = DataqueryOps._Equals
            sa.value = "Y"
            crit.NameSubQueryCriteria.Add(sa)

            ' Qualified with Sale so the test reads the sale's Void_YN inside the subquery, not
            ' the line's own Void_YN column.
            Dim din As GalriVik.DataQueryCriteria = New DataQueryCriteria()
            din.colname = "Sale.Void_YN"
            din.op = DataqueryOps._Equals
            din.value = "N"
        crit.NameSubQueryCriteria.Add(din)
    End Sub

    ''' <summary>
    ''' Unlike SetWhere_Item_ID_IN_List, the IDs are written as literal text into NamedSubQuery
    ''' rather than passed in StaticInValues. values must not be Nothing, since Count is read first.
    ''' An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(values As List(Of String))
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            Dim str As String = String.Empty
            ' Entries that fail IsNumeric are skipped without notice. Example: {"12", "abc",
            ' "3.50"} gives the text "12, 3.5".
            For Each v As String In values
                If IsNumeric(v) Then
                    ' The separator goes before every kept entry except the first, so no leading
                    ' or trailing comma is left.
                    If str <> String.Empty Then
                        str &= ", "
                    End If
                    ' IsNumeric and CDbl read the current culture, but the text is written with
                    ' the invariant culture, so the SQL always has a dot as the decimal point.
                    ' Under a comma-decimal culture "1,5" becomes "1.5".
                    str &= CDbl(v).ToString(Globalization.CultureInfo.InvariantCulture)
                End If
            Next
            If str = String.Empty Then str = "NULL"
            crit.NamedSubQuery = str
        End If
    End Sub

#Region "   Sale_Dtl_ID  "
    ''' <summary>
    ''' Use to set criteria for Sale_Dtl_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Sale_Dtl_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_ID_Equals(ByVal value As String)
        ' AndAlso stops at the first failed test, so CDbl only sees numeric text. CDbl(value) <>
        ' Nothing compares against 0, so "0" or "0.00" adds no criterion. A numeric string beyond
        ' Decimal range, such as "1E30", passes these tests and makes CDec throw
        ' OverflowException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Sale_Dtl_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Sale_Dtl_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        ' The text is passed unconverted. Unlike Equals, zero is accepted here, so "0" keeps IDs
        ' above 0.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Sale_Dtl_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Sale_Dtl_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, since Count is read first. An empty list adds no criterion,
        ' so the search is not narrowed on this column and does not return an empty result.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Sale_Dtl_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sale_Dtl_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sale_Dtl_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Sale_ID  "
    ''' <summary>
    ''' Use to set criteria for Sale_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Sale_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_ID_Equals(ByVal value As String)
        ' Same guards as the other numeric Equals helpers: zero adds nothing, and an out-of-range
        ' number makes CDec throw.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Sale_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Sale_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Sale_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed without conversion, and zero is allowed here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sale_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Sale_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Sale_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_ID_IN_List(ByVal values As List(Of String))
        ' An empty list leaves Sale_ID unfiltered; a Nothing list throws on Count.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Sale_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sale_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_ID_IsNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sale_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sale_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Item_ID  "
    ''' <summary>
    ''' Use to set criteria for Item_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Item_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Item_ID 0 adds no criterion, because CDbl(value) <> Nothing is False for zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Item_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Item_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes the guards here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Item_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Item_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Item_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Item_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Item_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Sku_TX  "
    ''' <summary>
    ''' Use to set criteria for Sku_TX column.
    ''' </summary>
    ''' <param name="value">A string containing the Sku_TX value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sku_TX_Equals(ByVal value As String)
        ' A Nothing, empty or whitespace-only value adds nothing. Any other value is passed
        ' untrimmed, so " ABC " keeps its spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Sku_TX column 
    '''  so its like this Sku_TX LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sku_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Sku_TX column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sku_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Sku_TX column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sku_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Sku_TX column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Sku_TX) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sku_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Differs from SetWhere_Sku_TX_Equals only in the trailing True, which gives the
            ' case-insensitive form described above.
            m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Sku_TX  value.
    ''' </summary>
    ''' <param name="value">An String containing the Sku_TX  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Sku_TX  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Sku_TX)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Sku_TX  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Sku_TX  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Sku_TX  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sku_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' QueryOption is matched case-sensitively. Nothing and an empty string both take the E
            ' branch, because VB string equality treats Nothing as "". Any other unmatched value,
            ' such as "c" or "X", adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Sku_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Sku_TX column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Sku_TX values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sku_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws on Count.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Sku_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sku_TX column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sku_TX_IsNull()
        m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sku_TX column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sku_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sku_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Name_TX  "
    ''' <summary>
    ''' Use to set criteria for Name_TX column.
    ''' </summary>
    ''' <param name="value">A string containing the Name_TX value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' A blank or whitespace-only name adds nothing; other values are passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Name_TX column 
    '''  so its like this Name_TX LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Name_TX column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Name_TX column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Name_TX column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Name_TX) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True is the only difference from SetWhere_Name_TX_Equals.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Name_TX  value.
    ''' </summary>
    ''' <param name="value">An String containing the Name_TX  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Name_TX  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Name_TX)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Name_TX  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Name_TX  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Name_TX  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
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
    '''  Use to set criteria for Name_TX column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Name_TX values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Name_TX column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Name_TX column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Qty_Sold_NR  "
    ''' <summary>
    ''' Use to set criteria for Qty_Sold_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the Qty_Sold_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_Equals(ByVal value As String)
        ' A quantity of 0 adds no criterion. A negative quantity such as "-1" passes the guards.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Qty_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Qty_Sold_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The Qty_Sold_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero is accepted here, unlike Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Qty_Sold_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Qty_Sold_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Qty_Sold_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Qty_Sold_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Qty_Sold_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Qty_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Unit_Price_NR  "
    ''' <summary>
    ''' Use to set criteria for Unit_Price_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the Unit_Price_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Unit_Price_NR_Equals(ByVal value As String)
        ' Searching for a zero unit price adds no criterion, so the search then spans all prices.
        ' "1E30" passes IsNumeric and makes CDec throw.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Unit_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Unit_Price_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The Unit_Price_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Unit_Price_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed, so "0" keeps prices above zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Unit_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Unit_Price_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Unit_Price_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Unit_Price_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Unit_Price_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Unit_Price_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Unit_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Unit_Price_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Unit_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Tax_YN  "
    ''' <summary>
    ''' Use to set criteria for Tax_YN column.
    ''' </summary>
    ''' <param name="value">A string containing the Tax_YN value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        ' A blank value adds nothing; "Y" and "y" differ here because there is no case-insensitive
        ' flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Tax_YN column 
    '''  so its like this Tax_YN LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Tax_YN column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Tax_YN column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Tax_YN column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Tax_YN) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True makes this the case-insensitive match, so "y" finds "Y".
            m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Tax_YN  value.
    ''' </summary>
    ''' <param name="value">An String containing the Tax_YN  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Tax_YN  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Tax_YN)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Tax_YN  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Tax_YN  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Tax_YN  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Tax_YN column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Tax_YN values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Tax_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Tax_YN column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Tax_YN column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Percent_NR  "
    ''' <summary>
    ''' Use to set criteria for Percent_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the Percent_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Percent_NR_Equals(ByVal value As String)
        ' A percent of 0 adds no criterion, because zero equals Nothing for a Double.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Percent_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Percent_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The Percent_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Percent_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Percent_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Percent_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Percent_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Percent_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Percent_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Percent_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Percent_NR_IsNull()
        m_DataQuery.AddCriteria("Percent_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Percent_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Percent_NR_IsNotNull()
        m_DataQuery.AddCriteria("Percent_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Scan_TX  "
    ''' <summary>
    ''' Use to set criteria for Scan_TX column.
    ''' </summary>
    ''' <param name="value">A string containing the Scan_TX value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scan_TX_Equals(ByVal value As String)
        ' A blank value adds nothing; other values are passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Scan_TX column 
    '''  so its like this Scan_TX LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scan_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Scan_TX column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scan_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Scan_TX column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scan_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Scan_TX column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Scan_TX) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scan_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Only the trailing True separates this from SetWhere_Scan_TX_Equals.
            m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Scan_TX  value.
    ''' </summary>
    ''' <param name="value">An String containing the Scan_TX  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Scan_TX  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Scan_TX)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Scan_TX  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Scan_TX  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Scan_TX  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scan_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Scan_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Scan_TX column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Scan_TX values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scan_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Scan_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Scan_TX column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scan_TX_IsNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Scan_TX column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Scan_TX_IsNotNull()
        m_DataQuery.AddCriteria("Scan_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Ref_Sale_Dtl_CD  "
    ''' <summary>
    ''' Use to set criteria for Ref_Sale_Dtl_CD column.
    ''' </summary>
    ''' <param name="value">A string containing the Ref_Sale_Dtl_CD value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Equals(ByVal value As String)
        ' A blank value adds nothing; other values are passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Ref_Sale_Dtl_CD column 
    '''  so its like this Ref_Sale_Dtl_CD LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Ref_Sale_Dtl_CD column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Ref_Sale_Dtl_CD column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Ref_Sale_Dtl_CD column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Ref_Sale_Dtl_CD) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Ref_Sale_Dtl_CD  value.
    ''' </summary>
    ''' <param name="value">An String containing the Ref_Sale_Dtl_CD  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Ref_Sale_Dtl_CD  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Ref_Sale_Dtl_CD)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Ref_Sale_Dtl_CD  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Ref_Sale_Dtl_CD  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Ref_Sale_Dtl_CD  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Ref_Sale_Dtl_CD column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Ref_Sale_Dtl_CD values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Ref_Sale_Dtl_CD"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Ref_Sale_Dtl_CD column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Ref_Sale_Dtl_CD column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Sale_Dtl_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sale_Dtl_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   ERRCRCT_YN  "
    ''' <summary>
    ''' Use to set criteria for ERRCRCT_YN column.
    ''' </summary>
    ''' <param name="value">A string containing the ERRCRCT_YN value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ERRCRCT_YN_Equals(ByVal value As String)
        ' A blank value adds nothing; the comparison here is case-sensitive.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with ERRCRCT_YN column 
    '''  so its like this ERRCRCT_YN LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ERRCRCT_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with ERRCRCT_YN column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ERRCRCT_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with ERRCRCT_YN column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ERRCRCT_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with ERRCRCT_YN column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(ERRCRCT_YN) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ERRCRCT_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a ERRCRCT_YN  value.
    ''' </summary>
    ''' <param name="value">An String containing the ERRCRCT_YN  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  ERRCRCT_YN  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(ERRCRCT_YN)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  ERRCRCT_YN  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  ERRCRCT_YN  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  ERRCRCT_YN  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ERRCRCT_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ERRCRCT_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for ERRCRCT_YN column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the ERRCRCT_YN values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_ERRCRCT_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "ERRCRCT_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for ERRCRCT_YN column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_ERRCRCT_YN_IsNull()
        m_DataQuery.AddCriteria("ERRCRCT_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for ERRCRCT_YN column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_ERRCRCT_YN_IsNotNull()
        m_DataQuery.AddCriteria("ERRCRCT_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Calc_Qty_Sold  "
    ''' <summary>
    ''' Use to set criteria for Calc_Qty_Sold column.
    ''' </summary>
    ''' <param name="value">A string containing the Calc_Qty_Sold value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Calc_Qty_Sold_Equals(ByVal value As String)
        ' A value of 0 adds no criterion; out-of-range numeric text makes CDec throw.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Calc_Qty_Sold", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Calc_Qty_Sold column.
    ''' </summary>
    ''' <param name="value">A string containing  The Calc_Qty_Sold value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Calc_Qty_Sold_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Calc_Qty_Sold", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Calc_Qty_Sold column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Calc_Qty_Sold values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Calc_Qty_Sold_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Calc_Qty_Sold"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Calc_Qty_Sold column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Calc_Qty_Sold_IsNull()
        m_DataQuery.AddCriteria("Calc_Qty_Sold", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Calc_Qty_Sold column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Calc_Qty_Sold_IsNotNull()
        m_DataQuery.AddCriteria("Calc_Qty_Sold", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Sale_Dtl_DT  "
    ''' <summary>
    ''' Use to set criteria for Sale_Dtl_DT column.
    ''' </summary>
    ''' <param name="value">A string containing the Sale_Dtl_DT value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_DT_Equals(ByVal value As String)
        ' IsDate and CDate parse with the current culture, so the same text can give different
        ' dates under different regional settings. A string without a time part becomes midnight.
        ' To match a whole day, use SetWhere_Sale_Dtl_DT_DateTrunc.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Sale_Dtl_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sale_Dtl_DT column.
    ''' </summary>
    ''' <param name="StartValue">A string containing the  Start of the 
    ''' Date range to filter with on Sale_Dtl_DT column.</param>
    ''' <param name="EndValue">A string containing the End of the 
    ''' Date range to filter with on Sale_Dtl_DT column.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always sets truncation on.
        SetWhere_Sale_Dtl_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Use to set criteria forSale_Dtl_DT column.
    ''' </summary>
    ''' <param name="StartValue">A string containing the  Start of the 
    ''' Date range to filter with on Sale_Dtl_DT column.</param>
    ''' <param name="EndValue">A string containing the End of the 
    ''' Date range to filter with on Sale_Dtl_DT column.</param>
    ''' <param name="TruncDateField">Boolean - if true- then TRUNC(Sale_Dtl_DT)
    ''' else if false, the full Datetime is tested.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or blank start adds nothing, even when EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(Nothing) is False, so a missing or unparsable EndValue falls to the
            ' single-date branch below, not to an open-ended range.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit.colname = "Sale_Dtl_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf Isdate(StartValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit.colname = "Sale_Dtl_DT"
                crit.value = CDate(StartValue)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Sale_Dtl_DT with truncation always on. This is the same criterion as a Range
    ''' call with no end date and TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Sale_Dtl_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Sale_Dtl_DT"
            crit.value = CDate(value)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Sale_Dtl_DT column.
    ''' </summary>
    ''' <param name="value">A Datetime Value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_DT_GreaterThan(ByVal value As DateTime)
        ' A DateTime cannot be Nothing. Passing Nothing gives DateTime.MinValue, and the criterion
        ' is still added.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Sale_Dtl_DT column.
    ''' </summary>
    ''' <param name="value">A Datetime Value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_DT_LessThan(ByVal value As DateTime)
        ' There is no guard: every call adds a criterion, including one for DateTime.MinValue.
        m_DataQuery.AddCriteria("Sale_Dtl_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sale_Dtl_DT column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_DT_IsNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sale_Dtl_DT column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sale_Dtl_DT_IsNotNull()
        m_DataQuery.AddCriteria("Sale_Dtl_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   POS_Sale_Dtl_ID  "
    ''' <summary>
    ''' Use to set criteria for POS_Sale_Dtl_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the POS_Sale_Dtl_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        ' An ID of 0 adds no criterion; out-of-range numeric text makes CDec throw.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  POS_Sale_Dtl_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The POS_Sale_Dtl_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for POS_Sale_Dtl_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the POS_Sale_Dtl_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "POS_Sale_Dtl_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for POS_Sale_Dtl_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for POS_Sale_Dtl_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Old_Price_NR  "
    ''' <summary>
    ''' Use to set criteria for Old_Price_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the Old_Price_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Old_Price_NR_Equals(ByVal value As String)
        ' A zero old price adds no criterion, so the search spans all old prices.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Old_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Old_Price_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The Old_Price_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Old_Price_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed; "0" keeps old prices above zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Old_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Old_Price_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Old_Price_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Old_Price_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Old_Price_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Old_Price_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Old_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Old_Price_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Old_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Old_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Parent_POS_Sale_Dtl_ID  "
    ''' <summary>
    ''' Use to set criteria for Parent_POS_Sale_Dtl_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Parent_POS_Sale_Dtl_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_Equals(ByVal value As String)
        ' A parent ID of 0 adds no criterion. To find lines without a parent value, use IsNull.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Parent_POS_Sale_Dtl_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Parent_POS_Sale_Dtl_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Parent_POS_Sale_Dtl_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Parent_POS_Sale_Dtl_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Parent_POS_Sale_Dtl_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Parent_POS_Sale_Dtl_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNull()
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Parent_POS_Sale_Dtl_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_Sale_Dtl_ID_IsNotNull()
        m_DataQuery.AddCriteria("Parent_POS_Sale_Dtl_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Return_ID  "
    ''' <summary>
    ''' Use to set criteria for Return_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Return_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Return_ID_Equals(ByVal value As String)
        ' A Return_ID of 0 adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Return_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Return_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Return_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Return_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Return_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Return_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Return_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Return_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Return_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Return_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Return_ID_IsNull()
        m_DataQuery.AddCriteria("Return_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Return_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Return_ID_IsNotNull()
        m_DataQuery.AddCriteria("Return_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   POS_Discountable_YN  "
    ''' <summary>
    ''' Use to set criteria for POS_Discountable_YN column.
    ''' </summary>
    ''' <param name="value">A string containing the POS_Discountable_YN value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        ' A blank value adds nothing; the comparison is case-sensitive.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with POS_Discountable_YN column 
    '''  so its like this POS_Discountable_YN LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with POS_Discountable_YN column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with POS_Discountable_YN column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with POS_Discountable_YN column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(POS_Discountable_YN) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a POS_Discountable_YN  value.
    ''' </summary>
    ''' <param name="value">An String containing the POS_Discountable_YN  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  POS_Discountable_YN  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(POS_Discountable_YN)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  POS_Discountable_YN  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  POS_Discountable_YN  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  POS_Discountable_YN  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for POS_Discountable_YN column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the POS_Discountable_YN values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "POS_Discountable_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for POS_Discountable_YN column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for POS_Discountable_YN column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Food_Stamps_YN  "
    ''' <summary>
    ''' Use to set criteria for Food_Stamps_YN column.
    ''' </summary>
    ''' <param name="value">A string containing the Food_Stamps_YN value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        ' A blank value adds nothing; the comparison is case-sensitive.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Food_Stamps_YN column 
    '''  so its like this Food_Stamps_YN LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Food_Stamps_YN column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Food_Stamps_YN column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Food_Stamps_YN column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Food_Stamps_YN) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Food_Stamps_YN  value.
    ''' </summary>
    ''' <param name="value">An String containing the Food_Stamps_YN  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Food_Stamps_YN  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Food_Stamps_YN)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Food_Stamps_YN  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Food_Stamps_YN  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Food_Stamps_YN  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Food_Stamps_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Food_Stamps_YN column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Food_Stamps_YN values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Food_Stamps_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Food_Stamps_YN column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Food_Stamps_YN column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()
        m_DataQuery.AddCriteria("Food_Stamps_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Dept_ID  "
    ''' <summary>
    ''' Use to set criteria for Dept_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Dept_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' A Dept_ID of 0 adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Dept_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Dept_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Dept_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Dept_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Dept_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Dept_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Dept_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Category_ID  "
    ''' <summary>
    ''' Use to set criteria for Category_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Category_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' A Category_ID of 0 adds no criterion. This tests the line's own column, whereas
        ' SetWhere_Category_ID_NOT_IN_Exclude_From_Report goes through the Category table.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Category_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Category_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Category_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Category_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Category_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Category_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Category_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Sub_Category_ID  "
    ''' <summary>
    ''' Use to set criteria for Sub_Category_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Sub_Category_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        ' A Sub_Category_ID of 0 adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Sub_Category_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Sub_Category_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Sub_Category_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Sub_Category_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Sub_Category_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sub_Category_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Sub_Category_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Cost_NR  "
    ''' <summary>
    ''' Use to set criteria for Cost_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the Cost_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        ' A zero cost adds no criterion, so the search spans all costs.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Cost_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The Cost_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed; "0" keeps costs above zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Cost_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Cost_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Cost_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Cost_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Cost_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Reg_Sell_Price_NR  "
    ''' <summary>
    ''' Use to set criteria for Reg_Sell_Price_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the Reg_Sell_Price_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Reg_Sell_Price_NR_Equals(ByVal value As String)
        ' A zero price adds no criterion; out-of-range numeric text makes CDec throw.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Reg_Sell_Price_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The Reg_Sell_Price_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Reg_Sell_Price_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_Sell_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Reg_Sell_Price_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Reg_Sell_Price_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Reg_Sell_Price_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Reg_Sell_Price_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Reg_Sell_Price_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Reg_Sell_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Reg_Sell_Price_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Reg_Sell_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Sell_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   POS_Sale_NR  "
    ''' <summary>
    ''' Use to set criteria for POS_Sale_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the POS_Sale_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        ' A value of 0 adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  POS_Sale_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The POS_Sale_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for POS_Sale_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the POS_Sale_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "POS_Sale_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for POS_Sale_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for POS_Sale_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Dol_Sold_NR  "
    ''' <summary>
    ''' Use to set criteria for Dol_Sold_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the Dol_Sold_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dol_Sold_NR_Equals(ByVal value As String)
        ' A zero amount adds no criterion. Negative amounts such as "-2.50" pass the guards.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Dol_Sold_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The Dol_Sold_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dol_Sold_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed; "0" keeps amounts above zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dol_Sold_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Dol_Sold_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Dol_Sold_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dol_Sold_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Dol_Sold_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Dol_Sold_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dol_Sold_NR_IsNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Dol_Sold_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dol_Sold_NR_IsNotNull()
        m_DataQuery.AddCriteria("Dol_Sold_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Account_Tx  "
    ''' <summary>
    ''' Use to set criteria for Account_Tx column.
    ''' </summary>
    ''' <param name="value">A string containing the Account_Tx value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Account_Tx_Equals(ByVal value As String)
        ' A blank value adds nothing; other values are passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Account_Tx column 
    '''  so its like this Account_Tx LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Account_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Account_Tx column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Account_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Account_Tx column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Account_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Account_Tx column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Account_Tx) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Account_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Account_Tx  value.
    ''' </summary>
    ''' <param name="value">An String containing the Account_Tx  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Account_Tx  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Account_Tx)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Account_Tx  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Account_Tx  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Account_Tx  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Account_Tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Account_Tx", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Account_Tx column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Account_Tx values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Account_Tx_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Account_Tx"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Account_Tx column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Account_Tx_IsNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Account_Tx column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Account_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Account_Tx", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Creat_BY  "
    ''' <summary>
    ''' Use to set criteria for Creat_BY column.
    ''' </summary>
    ''' <param name="value">A string containing the Creat_BY value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' A blank value adds nothing; the comparison is case-sensitive.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Creat_BY column 
    '''  so its like this Creat_BY LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Creat_BY column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Creat_BY column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Creat_BY column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Creat_BY) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Creat_BY  value.
    ''' </summary>
    ''' <param name="value">An String containing the Creat_BY  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Creat_BY  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Creat_BY)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Creat_BY  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Creat_BY  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Creat_BY  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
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
    '''  Use to set criteria for Creat_BY column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Creat_BY values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Creat_BY"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Creat_BY column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Creat_BY column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Creat_DT  "
    ''' <summary>
    ''' Use to set criteria for Creat_DT column.
    ''' </summary>
    ''' <param name="value">A string containing the Creat_DT value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Culture-dependent parse. A date without a time becomes midnight;
        ' SetWhere_Creat_DT_DateTrunc matches the whole day.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Creat_DT column.
    ''' </summary>
    ''' <param name="StartValue">A string containing the  Start of the 
    ''' Date range to filter with on Creat_DT column.</param>
    ''' <param name="EndValue">A string containing the End of the 
    ''' Date range to filter with on Creat_DT column.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always sets truncation on.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Use to set criteria forCreat_DT column.
    ''' </summary>
    ''' <param name="StartValue">A string containing the  Start of the 
    ''' Date range to filter with on Creat_DT column.</param>
    ''' <param name="EndValue">A string containing the End of the 
    ''' Date range to filter with on Creat_DT column.</param>
    ''' <param name="TruncDateField">Boolean - if true- then TRUNC(Creat_DT)
    ''' else if false, the full Datetime is tested.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or blank start adds nothing, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' A missing or unparsable EndValue fails IsDate and falls to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf Isdate(StartValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Creat_DT with truncation always on, the same as a Range call with no end date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Creat_DT"
            crit.value = CDate(value)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Creat_DT column.
    ''' </summary>
    ''' <param name="value">A Datetime Value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' DateTime cannot be Nothing; Nothing arrives as DateTime.MinValue and is still added.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Creat_DT column.
    ''' </summary>
    ''' <param name="value">A Datetime Value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' There is no guard: every call adds a criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Creat_DT column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Creat_DT column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Mod_BY  "
    ''' <summary>
    ''' Use to set criteria for Mod_BY column.
    ''' </summary>
    ''' <param name="value">A string containing the Mod_BY value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' A blank value adds nothing; the comparison is case-sensitive.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Mod_BY column 
    '''  so its like this Mod_BY LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Mod_BY column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Mod_BY column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Mod_BY column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Mod_BY) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Mod_BY  value.
    ''' </summary>
    ''' <param name="value">An String containing the Mod_BY  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Mod_BY  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Mod_BY)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Mod_BY  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Mod_BY  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Mod_BY  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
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
    '''  Use to set criteria for Mod_BY column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Mod_BY values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Mod_BY"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Mod_BY column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Mod_BY column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Mod_DT  "
    ''' <summary>
    ''' Use to set criteria for Mod_DT column.
    ''' </summary>
    ''' <param name="value">A string containing the Mod_DT value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Culture-dependent parse. A date without a time becomes midnight;
        ' SetWhere_Mod_DT_DateTrunc matches the whole day.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Mod_DT column.
    ''' </summary>
    ''' <param name="StartValue">A string containing the  Start of the 
    ''' Date range to filter with on Mod_DT column.</param>
    ''' <param name="EndValue">A string containing the End of the 
    ''' Date range to filter with on Mod_DT column.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always sets truncation on.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Use to set criteria forMod_DT column.
    ''' </summary>
    ''' <param name="StartValue">A string containing the  Start of the 
    ''' Date range to filter with on Mod_DT column.</param>
    ''' <param name="EndValue">A string containing the End of the 
    ''' Date range to filter with on Mod_DT column.</param>
    ''' <param name="TruncDateField">Boolean - if true- then TRUNC(Mod_DT)
    ''' else if false, the full Datetime is tested.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or blank start adds nothing, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' A missing or unparsable EndValue fails IsDate and falls to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf Isdate(StartValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Mod_DT with truncation always on, the same as a Range call with no end date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Mod_DT"
            crit.value = CDate(value)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Mod_DT column.
    ''' </summary>
    ''' <param name="value">A Datetime Value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' DateTime cannot be Nothing; Nothing arrives as DateTime.MinValue and is still added.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Mod_DT column.
    ''' </summary>
    ''' <param name="value">A Datetime Value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' There is no guard: every call adds a criterion.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Mod_DT column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Mod_DT column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Activ_YN  "
    ''' <summary>
    ''' Use to set criteria for Activ_YN column.
    ''' </summary>
    ''' <param name="value">A string containing the Activ_YN value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' This tests the line's own Activ_YN. The sale subquery helpers test Sale.Activ_YN
        ' instead.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Activ_YN column 
    '''  so its like this Activ_YN LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Activ_YN column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Activ_YN column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Activ_YN column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Activ_YN) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Activ_YN  value.
    ''' </summary>
    ''' <param name="value">An String containing the Activ_YN  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Activ_YN  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Activ_YN)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Activ_YN  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Activ_YN  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Activ_YN  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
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
    ''' <summary>
    '''  Use to set criteria for Activ_YN column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Activ_YN values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Activ_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Activ_YN column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Activ_YN column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Store_ID  "
    ''' <summary>
    ''' Use to set criteria for Store_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Store_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' A Store_ID of 0 adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Store_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Store_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Store_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Store_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Store_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Store_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Store_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Ext_Price_NR  "
    ''' <summary>
    ''' Use to set criteria for Ext_Price_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the Ext_Price_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ext_Price_NR_Equals(ByVal value As String)
        ' A zero extended price adds no criterion; out-of-range numeric text makes CDec throw.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Ext_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Ext_Price_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The Ext_Price_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ext_Price_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed; "0" keeps extended prices above zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ext_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Ext_Price_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Ext_Price_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ext_Price_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Ext_Price_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Ext_Price_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ext_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Ext_Price_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ext_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Ext_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Ref_Price_CD  "
    ''' <summary>
    ''' Use to set criteria for Ref_Price_CD column.
    ''' </summary>
    ''' <param name="value">A string containing the Ref_Price_CD value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Price_CD_Equals(ByVal value As String)
        ' A blank value adds nothing; other values are passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Ref_Price_CD column 
    '''  so its like this Ref_Price_CD LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Price_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Ref_Price_CD column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Price_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Ref_Price_CD column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Price_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Ref_Price_CD column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Ref_Price_CD) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Price_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Ref_Price_CD  value.
    ''' </summary>
    ''' <param name="value">An String containing the Ref_Price_CD  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Ref_Price_CD  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Ref_Price_CD)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Ref_Price_CD  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Ref_Price_CD  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Ref_Price_CD  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Price_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Price_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Ref_Price_CD column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Ref_Price_CD values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Price_CD_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Ref_Price_CD"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Ref_Price_CD column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Price_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Ref_Price_CD column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Price_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Price_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Trans_DT  "
    ''' <summary>
    ''' Use to set criteria for Trans_DT column.
    ''' </summary>
    ''' <param name="value">A string containing the Trans_DT value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Trans_DT_Equals(ByVal value As String)
        ' Culture-dependent parse. A date without a time becomes midnight;
        ' SetWhere_Trans_DT_DateTrunc matches the whole day.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Trans_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Trans_DT column.
    ''' </summary>
    ''' <param name="StartValue">A string containing the  Start of the 
    ''' Date range to filter with on Trans_DT column.</param>
    ''' <param name="EndValue">A string containing the End of the 
    ''' Date range to filter with on Trans_DT column.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The two-argument form always sets truncation on.
        SetWhere_Trans_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Use to set criteria forTrans_DT column.
    ''' </summary>
    ''' <param name="StartValue">A string containing the  Start of the 
    ''' Date range to filter with on Trans_DT column.</param>
    ''' <param name="EndValue">A string containing the End of the 
    ''' Date range to filter with on Trans_DT column.</param>
    ''' <param name="TruncDateField">Boolean - if true- then TRUNC(Trans_DT)
    ''' else if false, the full Datetime is tested.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Trans_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or blank start adds nothing, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' A missing or unparsable EndValue fails IsDate and falls to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit.colname = "Trans_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = DataqueryOps.Between
                crit.TruncDate = TruncDateField
            ElseIf Isdate(StartValue) Then
                Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                crit.colname = "Trans_DT"
                crit.value = CDate(StartValue)
                crit.op = DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equality on Trans_DT with truncation always on, the same as a Range call with no end date.
    ''' </summary>
    Public Sub SetWhere_Trans_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim crit As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
            crit.colname = "Trans_DT"
            crit.value = CDate(value)
            crit.op = DataqueryOps._Equals
            crit.TruncDate = True
            crit.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Trans_DT column.
    ''' </summary>
    ''' <param name="value">A Datetime Value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Trans_DT_GreaterThan(ByVal value As DateTime)
        ' DateTime cannot be Nothing; Nothing arrives as DateTime.MinValue and is still added.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Trans_DT column.
    ''' </summary>
    ''' <param name="value">A Datetime Value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Trans_DT_LessThan(ByVal value As DateTime)
        ' There is no guard: every call adds a criterion.
        m_DataQuery.AddCriteria("Trans_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Trans_DT column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Trans_DT_IsNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Trans_DT column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Trans_DT_IsNotNull()
        m_DataQuery.AddCriteria("Trans_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Void_YN  "
    ''' <summary>
    ''' Use to set criteria for Void_YN column.
    ''' </summary>
    ''' <param name="value">A string containing the Void_YN value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_YN_Equals(ByVal value As String)
        ' This tests the line's own Void_YN. SetWhereIsSale_Void_YN tests the sale's Void_YN
        ' through a subquery.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Void_YN column 
    '''  so its like this Void_YN LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Void_YN column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Void_YN column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Void_YN column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Void_YN) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Void_YN  value.
    ''' </summary>
    ''' <param name="value">An String containing the Void_YN  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Void_YN  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Void_YN)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Void_YN  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Void_YN  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Void_YN  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Void_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Void_YN column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Void_YN values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Void_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Void_YN column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_YN_IsNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Void_YN column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Void_YN_IsNotNull()
        m_DataQuery.AddCriteria("Void_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Modifiers_TX  "
    ''' <summary>
    ''' Use to set criteria for Modifiers_TX column.
    ''' </summary>
    ''' <param name="value">A string containing the Modifiers_TX value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Modifiers_TX_Equals(ByVal value As String)
        ' A blank value adds nothing; other values are passed untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Modifiers_TX column 
    '''  so its like this Modifiers_TX LIKE '%VALUE%'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Modifiers_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Modifiers_TX column 
    ''' that starts with a value 'VALUE%'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Modifiers_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set the where clause when selecting with with Modifiers_TX column 
    '''  that Ends with a value '%VALUE'.
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Modifiers_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    '''  Use to set the where clause when selecting with with Modifiers_TX column 
    '''  that Equals with a value. this clause wrapped in the Ucase so that a case-insensitive query is made.
    '''  so it is like this... ucase(Modifiers_TX) = 'VALUE'
    ''' </summary>
    ''' <param name="value">A string containing the value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Modifiers_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Use to set a where criteria option on a Modifiers_TX  value.
    ''' </summary>
    ''' <param name="value">An String containing the Modifiers_TX  value to filter with.</param>
    ''' <param name="QueryOption">A string representing the name of the valid Querytype to create: 
    ''' the accepted values are shown below.  if empty the default of E will be used.
    '''   E          Will generate a query using  WHERE  Modifiers_TX  =  VALUE   this is the default.
    '''   ENC    Will generate a query using WHERE   compare the values using UCASE(Modifiers_TX)  =  UCASE(VALUE)
    '''   C              Will generate a query using   WHERE  Modifiers_TX  LIKE %VALUE%
    '''   SW           Will generate a query using   WHERE  Modifiers_TX  LIKE VALUE%
    '''   EW         Will generate a query using   WHERE  Modifiers_TX  LIKE %VALUE
    ''' </param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Modifiers_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Options are case-sensitive. Nothing or "" takes the E branch, and an unknown option
            ' adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Modifiers_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Modifiers_TX column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Modifiers_TX values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Modifiers_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Modifiers_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Modifiers_TX column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Modifiers_TX_IsNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Modifiers_TX column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Modifiers_TX_IsNotNull()
        m_DataQuery.AddCriteria("Modifiers_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Ref_Cust_Group_ID  "
    ''' <summary>
    ''' Use to set criteria for Ref_Cust_Group_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Ref_Cust_Group_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_Equals(ByVal value As String)
        ' A group ID of 0 adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Ref_Cust_Group_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Ref_Cust_Group_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Ref_Cust_Group_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Cust_Group_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Ref_Cust_Group_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Ref_Cust_Group_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Ref_Cust_Group_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Ref_Cust_Group_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Ref_Cust_Group_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Cust_Group_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Cust_Group_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Cust_ID  "
    ''' <summary>
    ''' Use to set criteria for Cust_ID column.
    ''' </summary>
    ''' <param name="value">A string containing the Cust_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_ID_Equals(ByVal value As String)
        ' This tests the line's own Cust_ID. SetWhereSaleEqualCustID goes through Sale and also
        ' requires an active, non-voided sale. A Cust_ID of 0 adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Cust_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Cust_ID column.
    ''' </summary>
    ''' <param name="value">A string containing  The Cust_ID value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_ID_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cust_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Cust_ID column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Cust_ID values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_ID_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Cust_ID"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Cust_ID column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_ID_IsNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Cust_ID column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Cust_ID_IsNotNull()
        m_DataQuery.AddCriteria("Cust_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region "   Parent_POS_SALE_NR  "
    ''' <summary>
    ''' Use to set criteria for Parent_POS_SALE_NR column.
    ''' </summary>
    ''' <param name="value">A string containing the Parent_POS_SALE_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_SALE_NR_Equals(ByVal value As String)
        ' A value of 0 adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> Nothing Then
            m_DataQuery.AddCriteria("Parent_POS_SALE_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for  Parent_POS_SALE_NR column.
    ''' </summary>
    ''' <param name="value">A string containing  The Parent_POS_SALE_NR value to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_SALE_NR_GreaterThan(ByVal value As String)
        ' Raw text is passed; zero passes here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Parent_POS_SALE_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    '''  Use to set criteria for Parent_POS_SALE_NR column.
    '''  The where clause is constructed with values list.
    ''' </summary>
    ''' <param name="values">A List containing the Parent_POS_SALE_NR values to filter with.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_SALE_NR_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list throws.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            crit.colname = "Parent_POS_SALE_NR"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Use to set criteria for Parent_POS_SALE_NR column.  The where clause is constructed with a null value.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_SALE_NR_IsNull()
        m_DataQuery.AddCriteria("Parent_POS_SALE_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Use to set criteria for Parent_POS_SALE_NR column.  The where clause is constructed with a Isnotnull comparison.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Parent_POS_SALE_NR_IsNotNull()
        m_DataQuery.AddCriteria("Parent_POS_SALE_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
