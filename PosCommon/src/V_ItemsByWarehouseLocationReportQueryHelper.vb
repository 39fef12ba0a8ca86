''' <summary>
''' Adds where-clause criteria for the items-by-warehouse-location report to the query held by the
''' base class. Each SetWhere method adds at most one criterion per call. Nothing here removes an
''' earlier criterion or checks for one, so calling two methods on the same column leaves both calls
''' in effect. The single-value methods silently ignore blank input, and no method returns a result,
''' so a caller cannot tell whether a filter was added.
''' </summary>
Public Class V_ItemsByWarehouseLocationReportQueryHelper
Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Default constructor for the V_ItemsByWarehouseLocationReportQueryHelper query helper class.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Nothing to do here.
    End Sub

#Region " Helper Methods for Warehouse_ID "

    ''' <summary>
    ''' Set the value to be queried of the Warehouse_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' Nothing is tested first so that Trim is never called on a null string, because AndAlso
        ' stops at the first False. IsNumeric has to run before CDbl, which would throw
        ' InvalidCastException on text such as "abc". A zero value means "no filter": "0", "0.00"
        ' and " 0 " add nothing, while "12" adds Warehouse_ID = 12. IsNumeric, CDbl and CDec all
        ' follow the current culture, so a string such as "1,5" can read differently from one
        ' machine to another.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' CDec runs only after the guard, yet a string can still fail here. IsNumeric accepts
            ' "1E30" and CDbl reads it as non-zero, but it is beyond the Decimal range, so CDec
            ' throws OverflowException instead of skipping the filter. Fractions are kept as they
            ' are: "12.5" becomes 12.5D, not 12 or 13.
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value to be queried of the Warehouse_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals method, zero is allowed here, so "0" adds Warehouse_ID > 0. Only
        ' Nothing, blank and non-numeric strings are skipped.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            ' The caller's string is passed as it is, not converted with CDec as in the Equals
            ' method. Surrounding spaces and culture-specific formatting reach AddCriteria
            ' unchanged, and no Decimal range check is made at this point.
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' Count is read without testing the list for Nothing, so a Nothing list throws
        ' NullReferenceException. An empty list adds no criterion. The entries themselves are not
        ' checked, so blank or non-numeric strings pass through for this Decimal column.
        If (values.Count > 0) Then
            ' This criterion is built from NewQueryCriteria on the DataQuery property instead of
            ' AddCriteria. No data type name is given here, unlike every AddCriteria call in this
            ' class.
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Warehouse_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Warehouse_ID field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        ' The IsNull operator carries the whole test, so no input value is taken and an empty
        ' string fills the value argument. Nothing stops a caller from also calling
        ' SetWhere_Warehouse_ID_IsNotNull on the same query.
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Warehouse_ID field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        ' No input is taken. The IsNotNull operator alone decides which rows pass, and the
        ' "Decimal" name matches the other Warehouse_ID criteria.
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Warehouse_Name_TX "

    ''' <summary>
    ''' Finds records where the Warehouse_Name_TX field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        ' Blank means Nothing, empty or whitespace only, and adds no criterion. The value is
        ' trimmed only for the check and is passed untrimmed, so " Main " is searched with its
        ' spaces. No trailing True is passed here, unlike the other single-value string matches in
        ' this region.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the Warehouse_Name_TX field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass the trailing True. Where
            ' the partial-match wildcards go is left to AddCriteria, so the value is given without
            ' any pattern characters.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the Warehouse_Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The same untrimmed value rule applies: "Main " is treated as a prefix that includes
            ' the trailing space.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the Warehouse_Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The value is passed untrimmed, so a leading space in " North" is part of the suffix
            ' that is matched.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Warehouse_Name_TX field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Column, value and operator are the same as in SetWhere_Warehouse_Name_TX_Equals. The
            ' trailing True is the only difference between the two calls.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Warehouse_Name_TX field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' A blank value adds nothing, whatever QueryOption holds, so the option is never examined
        ' for blank input.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The codes are checked one after another. A code that matches no branch, such as "X",
            ' adds no criterion and raises no error, so the caller is not told that the filter was
            ' dropped.
            If (QueryOption = "C") Then
                ' This branch passes the trailing True, as SetWhere_Warehouse_Name_TX_Contains
                ' does.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' An empty QueryOption ends up here. So does Nothing, because the Visual Basic =
                ' operator treats a Nothing string as equal to an empty one. No trailing True is
                ' passed, so this branch matches the same way as
                ' SetWhere_Warehouse_Name_TX_Equals.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                ' "SW" gives the same call as SetWhere_Warehouse_Name_TX_StartsWith.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                ' "EW" gives the same call as SetWhere_Warehouse_Name_TX_EndsWith.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' "ENC" selects equality with the trailing True, the same call as
                ' SetWhere_Warehouse_Name_TX_EqualsNoCase. An empty option never reaches this
                ' test, because the "E" branch above takes it first.
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' This follows the same rules as the ID lists. A Nothing list throws, an empty list adds
        ' nothing, and the entries are neither trimmed nor checked for blanks.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Warehouse_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Warehouse_Name_TX field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        ' No input value is taken, and the empty string only fills the value argument for the
        ' IsNull operator.
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Warehouse_Name_TX field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Item_ID "

    ''' <summary>
    ''' Set the value to be queried of the Item_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' Zero, blank, Nothing and non-numeric input add no criterion. "0" therefore cannot be
        ' used to search for Item_ID 0, while "57" adds Item_ID = 57.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' A numeric string beyond the Decimal range passes the guard above and then throws
            ' OverflowException in CDec.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value to be queried of the Item_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, unlike in SetWhere_Item_ID_Equals, so "0" adds Item_ID > 0.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            ' The string goes to AddCriteria unconverted, so "100" and " 100 " are passed as
            ' given.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws NullReferenceException on Count. An empty list adds nothing, and
        ' the entries are not checked as numbers.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Item_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Item_ID field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IsNull()
        ' No value is needed for the IsNull operator, so the empty string only fills the argument.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Item_ID field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Inventory "

    ''' <summary>
    ''' Set the value to be queried of the Inventory and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Inventory_Equals(ByVal value As String)
        ' A zero value adds no criterion here, as in the other Equals methods. So an exact search
        ' for an inventory of "0" leaves the Inventory column unfiltered instead of selecting
        ' items with none on hand. "3" adds Inventory = 3, and "2.5" adds Inventory = 2.5.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' The same Decimal conversion applies. A value such as "1E30" passes IsNumeric and
            ' then throws OverflowException.
            m_DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value to be queried of the Inventory and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)
        ' Here zero is a real bound: "0" adds Inventory > 0, which is the one test on zero stock
        ' that this region can express with a value.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            ' The string is passed without conversion, so a negative value such as "-5" reaches
            ' AddCriteria as "-5".
            m_DataQuery.AddCriteria("Inventory", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Inventory_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing. List entries such as "0" are
        ' kept, unlike a zero passed to SetWhere_Inventory_Equals.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Inventory"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Inventory field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Inventory_IsNull()
        ' The IsNull operator carries the test, so the empty string fills the value argument and
        ' is not compared with anything.
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Inventory field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Inventory_IsNotNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Warehouse_Location_ID "

    ''' <summary>
    ''' Set the value to be queried of the Warehouse_Location_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Location_ID_Equals(ByVal value As String)
        ' Zero, blank, Nothing and non-numeric input are skipped, so "0" adds no
        ' Warehouse_Location_ID filter. "8" adds Warehouse_Location_ID = 8.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' CDec throws OverflowException for a numeric string outside the Decimal range, even
            ' though the guard above let it through.
            m_DataQuery.AddCriteria("Warehouse_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value to be queried of the Warehouse_Location_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(ByVal value As String)
        ' Zero is a valid bound here, unlike in the Equals method, so "0" adds
        ' Warehouse_Location_ID > 0.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            ' The value is passed as the caller's string, not as a Decimal, so formatting such as
            ' surrounding spaces reaches AddCriteria unchanged.
            m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Location_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws NullReferenceException on Count, and an empty list adds no
        ' criterion.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Warehouse_Location_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Warehouse_Location_ID field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Location_ID_IsNull()
        ' No input value is taken, and the empty string only fills the value argument.
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Warehouse_Location_ID field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Warehouse_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Location_Name_TX "

    ''' <summary>
    ''' Finds records where the Location_Name_TX field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
        ' Whitespace-only input adds nothing. Other input is passed untrimmed, so "A1 " and "A1"
        ' are different search values.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the Location_Name_TX field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The value is given without wildcards, and the trailing True marks the partial match
            ' as for the other Contains methods.
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the Location_Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The untrimmed value is the prefix, so trailing spaces typed by a user become part of
            ' it.
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the Location_Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The untrimmed value is the suffix, so leading spaces become part of it.
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Location_Name_TX field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This is the same call as SetWhere_Location_Name_TX_Equals apart from the trailing
            ' True.
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Location_Name_TX field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' A blank value ends the method before QueryOption is read.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unknown codes add nothing and raise no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' An empty or Nothing QueryOption lands here, because Visual Basic compares a
                ' Nothing string as equal to an empty one.
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' "ENC" reaches this branch. An empty option has already been taken by the "E"
                ' branch above.
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing. Entries are passed without
        ' trimming.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Location_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Location_Name_TX field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Location_Name_TX_IsNull()
        ' The IsNull operator needs no value, so an empty string fills the value argument.
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Location_Name_TX field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Name_TX "

    ''' <summary>
    ''' Finds records where the Name_TX field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Blank input is skipped, and other input is passed untrimmed. No trailing True is passed,
        ' which sets this call apart from SetWhere_Name_TX_EqualsNoCase.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the Name_TX field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The trailing True is passed as for every partial match in this class.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The value is passed untrimmed as the prefix.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The value is passed untrimmed as the suffix.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Name_TX field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This differs from SetWhere_Name_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Name_TX field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' Blank input adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' An unrecognised QueryOption adds no criterion and raises no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Reached for "E", for an empty option and for Nothing, which the = operator
                ' treats as empty.
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Reached for "ENC" only, since an empty option is taken by the "E" branch first.
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws NullReferenceException, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Name_TX field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_IsNull()
        ' The empty string only fills the value argument of the IsNull criterion.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Name_TX field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for UPC_TX "

    ''' <summary>
    ''' Finds records where the UPC_TX field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        ' UPC_TX is matched as a string, so leading zeros are kept: "0123" is searched as "0123",
        ' not as 123. Blank input is skipped.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the UPC_TX field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Partial UPC matches pass the trailing True and no wildcard characters.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the UPC_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The untrimmed value is the prefix, so "0123 " includes the trailing space.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the UPC_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The untrimmed value is the suffix.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the UPC_TX field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This is the same call as SetWhere_UPC_TX_Equals apart from the trailing True.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the UPC_TX field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)

        ' Blank input ends the method before QueryOption is read.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' An unrecognised code such as "X" adds nothing and raises no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Empty and Nothing options land here as well as "E".
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" reaches this branch. An empty option has already gone to the "E"
                ' branch.
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing. Entries keep any leading zeros
        ' because they stay strings.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "UPC_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the UPC_TX field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_UPC_TX_IsNull()
        ' No input value is taken for the IsNull operator.
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the UPC_TX field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Dept_ID "

    ''' <summary>
    ''' Set the value to be queried of the Dept_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' Zero, blank, Nothing and non-numeric input add no criterion, so "0" leaves Dept_ID
        ' unfiltered, while "4" adds Dept_ID = 4.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' A numeric string outside the Decimal range throws OverflowException in CDec after
            ' passing the guard.
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value to be queried of the Dept_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, unlike in SetWhere_Dept_ID_Equals, so "0" adds Dept_ID > 0.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            ' The string is passed unconverted to AddCriteria.
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Dept_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Dept_ID field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_IsNull()
        ' The empty string only fills the value argument of the IsNull criterion.
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Dept_ID field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Dept "

    ''' <summary>
    ''' Finds records where the Dept field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_Equals(ByVal value As String)
        ' Blank input is skipped, and other input is passed untrimmed. No trailing True is passed,
        ' unlike in SetWhere_Dept_EqualsNoCase.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the Dept field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The partial match passes the trailing True and no wildcard characters.
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the Dept field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the Dept field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Dept field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This is the same call as SetWhere_Dept_Equals apart from the trailing True.
            m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Dept field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept(ByVal value As String, ByVal QueryOption As String)

        ' Blank input adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' An unrecognised QueryOption adds no criterion and raises no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Reached for "E", for an empty option and for Nothing.
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" reaches this branch, because an empty option is taken earlier.
                m_DataQuery.AddCriteria("Dept", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Dept"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Dept field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_IsNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Dept field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Dept_IsNotNull()
        m_DataQuery.AddCriteria("Dept", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Category "

    ''' <summary>
    ''' Finds records where the Category field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_Equals(ByVal value As String)
        ' Blank input is skipped, and other input is passed untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the Category field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the Category field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the Category field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Category field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This differs from SetWhere_Category_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Category field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category(ByVal value As String, ByVal QueryOption As String)

        ' Blank input adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unknown codes add no criterion and raise no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Reached for "E", for an empty option and for Nothing.
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" reaches this branch.
                m_DataQuery.AddCriteria("Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws NullReferenceException, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Category"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Category field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_IsNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Category field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_IsNotNull()
        m_DataQuery.AddCriteria("Category", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Category_ID "

    ''' <summary>
    ''' Set the value to be queried of the Category_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' Zero, blank, Nothing and non-numeric input add no criterion. "0" leaves Category_ID
        ' unfiltered.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' CDec throws OverflowException for a numeric string beyond the Decimal range.
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value to be queried of the Category_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        ' Zero is a valid bound here, so "0" adds Category_ID > 0.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Category_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Category_ID field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Category_ID field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Sub_Category "

    ''' <summary>
    ''' Finds records where the Sub_Category field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_Equals(ByVal value As String)
        ' Blank input is skipped, and other input is passed untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the Sub_Category field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the Sub_Category field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the Sub_Category field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Sub_Category field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This differs from SetWhere_Sub_Category_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Sub_Category field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category(ByVal value As String, ByVal QueryOption As String)

        ' Blank input adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unknown codes add no criterion and raise no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Reached for "E", for an empty option and for Nothing.
                m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" reaches this branch.
                m_DataQuery.AddCriteria("Sub_Category", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Sub_Category"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Sub_Category field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_IsNull()
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Sub_Category field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Sub_Category_ID "

    ''' <summary>
    ''' Set the value to be queried of the Sub_Category_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        ' Zero, blank, Nothing and non-numeric input add no criterion, so "0" leaves
        ' Sub_Category_ID unfiltered.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' CDec throws OverflowException for a numeric string beyond the Decimal range.
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value to be queried of the Sub_Category_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, so "0" adds Sub_Category_ID > 0.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Sub_Category_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Sub_Category_ID field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Sub_Category_ID field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Mfg_ID "

    ''' <summary>
    ''' Set the value to be queried of the Mfg_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        ' Zero, blank, Nothing and non-numeric input add no criterion. "9" adds Mfg_ID = 9.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' CDec throws OverflowException for a numeric string beyond the Decimal range.
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value to be queried of the Mfg_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, so "0" adds Mfg_ID > 0.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Mfg_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Mfg_ID field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Mfg_ID field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Mfg_Name_TX "

    ''' <summary>
    ''' Finds records where the Mfg_Name_TX field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_Name_TX_Equals(ByVal value As String)
        ' Blank input is skipped, and other input is passed untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the Mfg_Name_TX field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the Mfg_Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the Mfg_Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Mfg_Name_TX field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This differs from SetWhere_Mfg_Name_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Mfg_Name_TX field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' Blank input adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unknown codes add no criterion and raise no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Reached for "E", for an empty option and for Nothing.
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" reaches this branch.
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Mfg_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Mfg_Name_TX field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Mfg_Name_TX field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mfg_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Vendor_ID "

    ''' <summary>
    ''' Set the value to be queried of the Vendor_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)
        ' Zero, blank, Nothing and non-numeric input add no criterion, so "0" leaves Vendor_ID
        ' unfiltered.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) AndAlso (CDbl(value) <> 0) Then
            ' CDec throws OverflowException for a numeric string beyond the Decimal range.
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Set the value to be queried of the Vendor_ID and set the operator to be applied.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, so "0" adds Vendor_ID > 0.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) AndAlso (IsNumeric(value)) Then
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Vendor_ID"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Vendor_ID field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Vendor_ID field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Vendor_Name_TX "

    ''' <summary>
    ''' Finds records where the Vendor_Name_TX field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)
        ' Blank input is skipped, and other input is passed untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the Vendor_Name_TX field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the Vendor_Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the Vendor_Name_TX field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Vendor_Name_TX field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This differs from SetWhere_Vendor_Name_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Vendor_Name_TX field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' Blank input adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unknown codes add no criterion and raise no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Reached for "E", for an empty option and for Nothing.
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" reaches this branch.
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Vendor_Name_TX"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Vendor_Name_TX field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Vendor_Name_TX field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for Default_Vendor_YN "

    ''' <summary>
    ''' Finds records where the Default_Vendor_YN field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Vendor_YN_Equals(ByVal value As String)
        ' Any non-blank string is accepted. Input is not limited to "Y" or "N", and "y" is passed
        ' as typed, without trimming.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the Default_Vendor_YN field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Vendor_YN_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The partial match on this field passes the trailing True, as the other Contains
            ' methods do.
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the Default_Vendor_YN field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Vendor_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the Default_Vendor_YN field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Vendor_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Default_Vendor_YN field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This differs from SetWhere_Default_Vendor_YN_Equals only by the trailing True, so
            ' "y" and "Y" reach AddCriteria with different flags.
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the Default_Vendor_YN field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Vendor_YN(ByVal value As String, ByVal QueryOption As String)

        ' Blank input adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unknown codes add no criterion and raise no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Reached for "E", for an empty option and for Nothing.
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" reaches this branch.
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Vendor_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws, and an empty list adds nothing. The entries are not limited to
        ' "Y" or "N".
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "Default_Vendor_YN"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the Default_Vendor_YN field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Vendor_YN_IsNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the Default_Vendor_YN field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Default_Vendor_YN_IsNotNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

#Region " Helper Methods for VendorPartNo "

    ''' <summary>
    ''' Finds records where the VendorPartNo field is equal to a given value.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)
        ' Part numbers stay strings, so leading zeros and dashes are kept. Blank input is skipped,
        ' and other input is passed untrimmed.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string anywhere in the VendorPartNo field. This can have a negative impact on performance on huge databases. It also might not utilize any indexes set on the field.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' The partial match passes the trailing True and no wildcard characters.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the start in the VendorPartNo field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Searches for a string at the end in the VendorPartNo field. 
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the VendorPartNo field is equal to a given value without considering case.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' This differs from SetWhere_VendorPartNo_Equals only by the trailing True.
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Finds records where the VendorPartNo field meets the parameters specified in the QueryOptions parameter.
    ''' </summary>
    ''' <param name="value">Value to be applied to the where clause in the query.</param>
    ''' <param name="QueryOption">The search criteria option used to match string values. Can be a search option of "C" for Contains, "E" for Equals, "SW" for Starts with, and "EW" for Ends With.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)

        ' Blank input adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim())) Then
            ' Unknown codes add no criterion and raise no error.
            If (QueryOption = "C") Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                ' Reached for "E", for an empty option and for Nothing.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf (QueryOption = "SW") Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf (QueryOption = "EW") Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                ' Only "ENC" reaches this branch.
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Set a list of values to be used as the IN operator used in the where clause.  Values should all be of the same dataqueryDataType besides the primary key for now.
    ''' </summary>
    ''' <param name="values">List(Of String) of values. There should be at least 1 value.</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' A Nothing list throws NullReferenceException, and an empty list adds nothing.
        If (values.Count > 0) Then
            Dim Criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            Criteria.colname = "VendorPartNo"
            Criteria.op = GalriVik.DataqueryOps.InQuery
            Criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Search for NULL values in the VendorPartNo field. This will add the query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Search for NOT NULL values on the server in the VendorPartNo field. This will add the NOT NULL query criteria to the helper to produce that result.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_VendorPartNo_IsNotNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
