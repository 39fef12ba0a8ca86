' Turns caller-supplied filter values into criteria on the query object inherited from
' BaseQueryHelper, with one public method per column and comparison for a query over category rows
' (columns such as Category_ID, Dept_ID, Name_TX and a set of _YN flags). Text and flag columns
' get exact, contains, starts-with, ends-with, no-case, option-code, IN-list and null-test
' methods. Numeric ID columns get equality, greater-than, IN-list and null tests. Date columns get
' equality, range, truncated equality, greater-than, less-than and null tests. Methods taking a
' String filter value add nothing when it is Nothing or blank, so callers can forward raw form
' fields. A filter is built up by calling several of these in turn, each call adding at most one
' criterion through either m_DataQuery.AddCriteria or an object obtained from NewQueryCriteria.
Option Strict On

Imports System.Xml.Serialization
Imports GalriVik

''' <summary>
''' Holds no state of its own; every method writes into the query inherited from BaseQueryHelper,
''' reached both through the m_DataQuery field and through MyBase.DataQuery. Regions group the
''' methods by column, and the inner region name tells which DataqueryOps operator is used. The
''' third AddCriteria argument is a type label: "Decimal" for ID columns, "String" for text and YN
''' flags, "DateTime" for dates.
''' </summary>
Public Class V_CategoryQueryHelper
    Inherits BaseQueryHelper

#Region "Category_ID"

#Region "Special_Where_Clause"
    ''' <summary>
    ''' Restricts categories to those owning at least one Item row in the given store catalog with
    ''' Activ_YN 'Y', by making Category_ID an InQuery criterion fed from a SQL subquery instead of
    ''' a static list of values.
    ''' </summary>
    Public Sub SetWhere_CategoryHasItemInStoreCatalog(storeCatalogID As Integer)

        ' Zero and negative IDs add no criterion, so a caller with no catalog chosen can pass 0
        ' and leave the category list unfiltered.
        If storeCatalogID > 0 Then
            ' The criterion object comes from MyBase.DataQuery.NewQueryCriteria and is set up
            ' field by field; no AddCriteria call is made for it.
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Category_ID"
            qCriteriaIn.op = DataqueryOps.InQuery
            ' The integer is formatted straight into the subquery text: for storeCatalogID 7 it
            ' reads select distinct Category_ID from Item where Store_Catalog_ID = 7 and Activ_YN
            ' = 'Y'. Distinct keeps each category once however many active items it has in that
            ' catalog.
            qCriteriaIn.NamedSubQuery = String.Format("select distinct Category_ID from Item where Store_Catalog_ID = {0} and Activ_YN = 'Y'", storeCatalogID)
        End If
    End Sub

#End Region

#Region "Equals"
    ''' <summary>
    ''' Exact match on Category_ID. The string must be present, non-blank, numeric and nonzero; it
    ''' is then converted to Decimal before AddCriteria, so "12" and "12.0" produce the same
    ''' criterion value.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(value As String)

        ' Nothing is tested before Trim because Trim on Nothing would throw; a whitespace-only
        ' string then fails the next test and adds nothing.
        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Non-numeric text such as "abc" is skipped quietly rather than raising at the
                ' conversion below.
                If IsNumeric(value) Then
                    ' Zero means no selection here: "0" or "0.00" passes IsNumeric, converts to 0
                    ' and is skipped, so a default zero from a picker leaves the column
                    ' unfiltered.
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Category_ID. Unlike Equals, the string goes to AddCriteria unconverted with
    ''' the "Decimal" label, and zero is not skipped, so "0" adds Category_ID greater than 0.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Only the numeric test guards the call: "5" adds a criterion, "five" adds
                ' nothing.
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Adds an InQuery criterion whose candidates are the caller's strings; no numeric check runs
    ''' on the entries, so each must already be in a form the query can use for a decimal column.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))

        ' An empty list adds nothing, leaving Category_ID unfiltered rather than matching no rows;
        ' a Nothing list throws NullReferenceException at Count.
        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Category_ID"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            ' Values are supplied through StaticInValues, where
            ' SetWhere_CategoryHasItemInStoreCatalog uses NamedSubQuery instead.
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Takes no input and is therefore always applied; the empty string only fills the value slot
    ''' that AddCriteria takes next to the IsNull operator.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()

        m_DataQuery.AddCriteria("Category_ID", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Same shape as the IsNull method with DataqueryOps.IsNotNull, and likewise unconditional.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()

        m_DataQuery.AddCriteria("Category_ID", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Name_TX"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Name_TX without the trailing True argument, which is what separates it from
    ''' SetWhere_Name_TX_EqualsNoCase. The blank test trims, but the value passed on is untrimmed,
    ''' so " Bread " keeps its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Adds DataqueryOps.Contains on Name_TX and passes True as the fifth AddCriteria argument, as
    ''' the StartsWith, EndsWith and EqualsNoCase variants also do; Nothing or blank input adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' Same guard as the other Name_TX methods, then DataqueryOps.Startswith with the trailing
    ''' True; for "Bre" the criterion is built from exactly those three characters.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' Counterpart of StartsWith using DataqueryOps.EndsWith; the operator is the only difference
    ''' between the three pattern methods.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' Uses DataqueryOps._Equals like SetWhere_Name_TX_Equals but adds the trailing True; that flag
    ''' is the whole difference between the two.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Picks the operator from a short code so one screen field can drive every Name_TX comparison:
    ''' "C" Contains, "E" or empty Equals, "SW" StartsWith, "EW" EndsWith, "ENC" Equals with the
    ''' trailing True. Any other code, for example "X", adds no criterion, and the value checks
    ''' above still apply first.
    ''' </summary>
    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' VB string equality treats a Nothing QueryOption as equal to an empty string, so
                ' Nothing also ends up in the plain Equals branch.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    ' For value "Milk" with QueryOption "E", the criterion is Name_TX _Equals
                    ' "Milk" with no fifth argument, the same as SetWhere_Name_TX_Equals.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' The "ENC" code yields the same call as SetWhere_Name_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Name_TX; an empty list adds nothing and a Nothing list throws at Count.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Name_TX"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            ' Entries are neither trimmed nor filtered, so a blank string inside the list is
            ' passed along like any other candidate.
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional null test on Name_TX with the "String" label; the empty string is only a
    ''' placeholder value.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional not-null test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Dept_ID"

#Region "Equals"
    ''' <summary>
    ''' Same numeric rules as the Category_ID Equals method: Nothing, blank, non-numeric and zero
    ''' inputs add nothing, and "3" becomes Dept_ID equal to the Decimal 3.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' CDbl is used only for the zero test; the criterion receives a Decimal
                    ' conversion, so "0.000" is dropped here though it is numeric.
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Dept_ID with the raw string; zero is accepted, so "0" adds Dept_ID greater
    ''' than 0, which Equals would have skipped.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Dept_ID; entries are not checked as numbers, so their format is the
    ''' caller's responsibility.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Dept_ID"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Dept_ID null test with the "Decimal" label.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()

        m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Dept_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNotNull()

        m_DataQuery.AddCriteria("Dept_ID", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Dept_Name_TX"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Dept_Name_TX with no fifth argument; a Nothing or whitespace-only value adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Dept_Name_TX with the trailing True; the value is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Dept_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Dept_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Dept_Name_TX plus the trailing True, the only difference from
    ''' SetWhere_Dept_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Dept_Name_TX with the same codes as SetWhere_Name_TX: "C", "E" or
    ''' empty, "SW", "EW", "ENC"; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    ' An empty or Nothing code lands here, giving the plain equality without the
                    ' trailing True.
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Dept_Name_TX; empty adds nothing, Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Dept_Name_TX"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Dept_Name_TX null test.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Dept_Name_TX", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Dept_Name_TX not-null test.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Dept_Name_TX", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Ref_Item_CD"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Ref_Item_CD treated as text, so "007" is passed as "007" with its leading
    ''' zeros kept rather than converted to a number.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Ref_Item_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Ref_Item_CD with the trailing True; useful for code prefixes such as "AB".
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Ref_Item_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Ref_Item_CD with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Ref_Item_CD: for value "AB" and code "SW" it adds Startswith "AB"
    ''' with True; for code "x" it adds nothing, since the codes must match exactly.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Ref_Item_CD; empty adds nothing, Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Ref_Item_CD"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Ref_Item_CD null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Item_CD", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Ref_Item_CD not-null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Item_CD", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Ref_Custom_ID"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on Ref_Custom_ID; Nothing, blank, non-numeric and zero values add
    ''' nothing, and "15" becomes the Decimal 15.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' The zero check runs on a Double while the criterion gets a Decimal; for
                    ' ordinary IDs both conversions agree.
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Ref_Custom_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Ref_Custom_ID with the unconverted string and no zero exclusion.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Ref_Custom_ID; entries are not validated as numbers.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Ref_Custom_ID"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Ref_Custom_ID null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()

        m_DataQuery.AddCriteria("Ref_Custom_ID", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Ref_Custom_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Custom_ID", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Fract_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on the Fract_YN flag column; SetWhere_Fract_YN_Equals("Y") adds Fract_YN _Equals
    ''' "Y" with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Fract_YN with the trailing True; the pattern operators are generated for every
    ''' text column, flags included.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Fract_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Fract_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Fract_YN with the trailing True, so "y" and "Y" reach AddCriteria exactly as
    ''' given, with the flag set.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Fract_YN with the shared codes; an empty code gives plain
    ''' equality and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Fract_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Fract_YN, for example a list holding "Y" and "N"; an empty list adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Fract_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Fract_YN null test.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()

        m_DataQuery.AddCriteria("Fract_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Fract_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNotNull()

        m_DataQuery.AddCriteria("Fract_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Tax_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Tax_YN; a blank string such as " " is skipped because the check trims before
    ''' testing for empty.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Tax_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Tax_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Tax_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Tax_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Tax_YN; "ENC" with "N" adds _Equals "N" with True, while "E" with
    ''' "N" adds it without.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Tax_YN; empty adds nothing, Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Tax_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Tax_YN null test.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()

        m_DataQuery.AddCriteria("Tax_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Tax_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNotNull()

        m_DataQuery.AddCriteria("Tax_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Prompt_For_Price_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Prompt_For_Price_YN without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Prompt_For_Price_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Prompt_For_Price_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Prompt_For_Price_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Prompt_For_Price_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Prompt_For_Price_YN; codes are tested in the order C, E or empty,
    ''' SW, EW, ENC, and the first match wins.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Prompt_For_Price_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Prompt_For_Price_YN null test.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Prompt_For_Price_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()

        m_DataQuery.AddCriteria("Prompt_For_Price_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "POS_Discountable_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on POS_Discountable_YN; "Y" adds one _Equals criterion with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on POS_Discountable_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on POS_Discountable_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on POS_Discountable_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on POS_Discountable_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for POS_Discountable_YN; the value is checked before the code, so a
    ''' blank value adds nothing whatever the code is.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "POS_Discountable_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional POS_Discountable_YN null test.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()

        m_DataQuery.AddCriteria("POS_Discountable_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional POS_Discountable_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()

        m_DataQuery.AddCriteria("POS_Discountable_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Variable_Weight_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Variable_Weight_YN without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Variable_Weight_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Variable_Weight_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Variable_Weight_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Variable_Weight_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Variable_Weight_YN with the shared codes; an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Variable_Weight_YN; empty adds nothing, Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Variable_Weight_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Variable_Weight_YN null test.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()

        m_DataQuery.AddCriteria("Variable_Weight_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Variable_Weight_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()

        m_DataQuery.AddCriteria("Variable_Weight_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Food_Stamps_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Food_Stamps_YN without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Food_Stamps_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Food_Stamps_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Food_Stamps_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Food_Stamps_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Food_Stamps_YN; a Nothing code compares equal to String.Empty and
    ''' gives plain equality.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Food_Stamps_YN.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Food_Stamps_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Food_Stamps_YN null test.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNull()

        m_DataQuery.AddCriteria("Food_Stamps_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Food_Stamps_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_IsNotNull()

        m_DataQuery.AddCriteria("Food_Stamps_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Rain_Check_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Rain_Check_YN without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Rain_Check_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Rain_Check_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Rain_Check_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Rain_Check_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Rain_Check_YN with the shared codes.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Rain_Check_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Rain_Check_YN.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Rain_Check_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Rain_Check_YN null test.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNull()

        m_DataQuery.AddCriteria("Rain_Check_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Rain_Check_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Rain_Check_YN_IsNotNull()

        m_DataQuery.AddCriteria("Rain_Check_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "SubCategoryOverride_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on SubCategoryOverride_YN without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_SubCategoryOverride_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on SubCategoryOverride_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategoryOverride_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on SubCategoryOverride_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategoryOverride_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on SubCategoryOverride_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategoryOverride_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on SubCategoryOverride_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_SubCategoryOverride_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for SubCategoryOverride_YN with the shared codes; an unknown code
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_SubCategoryOverride_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("SubCategoryOverride_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on SubCategoryOverride_YN.
    ''' </summary>
    Public Sub SetWhere_SubCategoryOverride_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "SubCategoryOverride_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional SubCategoryOverride_YN null test.
    ''' </summary>
    Public Sub SetWhere_SubCategoryOverride_YN_IsNull()

        m_DataQuery.AddCriteria("SubCategoryOverride_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional SubCategoryOverride_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_SubCategoryOverride_YN_IsNotNull()

        m_DataQuery.AddCriteria("SubCategoryOverride_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Creat_DT"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Creat_DT once IsDate accepts the text; the value is converted to Date with
    ''' CType and handed to AddCriteria with no TruncDate setting, which is what separates it from
    ''' SetWhere_Creat_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                ' Text IsDate rejects, such as "tomorrow", adds nothing instead of throwing at the
                ' CType conversion.
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
                End If

            End If
        End If

    End Sub

#End Region

#Region "Range"
    ''' <summary>
    ''' Two-argument overload that forwards with TruncDateField True, so callers not choosing get
    ''' truncation requested on the range.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        'default date part only for trunc
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Adds Between when both ends parse as dates, otherwise an _Equals on the start alone when
    ''' only the start parses. A blank or Nothing start adds nothing even if EndValue is a valid
    ''' date, and an unparseable start adds nothing at all.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' want to assume the day as whole time via truncate function

        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' IsDate(Nothing) returns False, so a missing EndValue falls to the start-only
                ' branch instead of raising.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim qCriteria = m_DataQuery.NewQueryCriteria
                    qCriteria.colname = "Creat_DT"
                    ' The start goes into value and the end into Endvalue with no ordering check,
                    ' so a start later than the end is passed on as given.
                    qCriteria.value = CDate(StartValue)
                    qCriteria.Endvalue = CDate(EndValue)
                    qCriteria.op = DataqueryOps.Between ' between assume inclusive low and high
                    ' TruncDate takes the caller's flag; the two-argument overload always supplies
                    ' True.
                    qCriteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    ' only start date given
                    Dim qCriteria = m_DataQuery.NewQueryCriteria
                    qCriteria.colname = "Creat_DT"
                    qCriteria.value = CDate(StartValue)
                    ' With only a start, a single-point equality is used rather than an open-ended
                    ' range, with TruncDate taken from the same flag.
                    qCriteria.op = DataqueryOps._Equals
                    qCriteria.TruncDate = TruncDateField
                    ' This branch sets DataType to "DateTime", the same label the
                    ' AddCriteria-based date methods pass.
                    qCriteria.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Equality on Creat_DT with TruncDate forced to True, built through NewQueryCriteria;
    ''' non-blank text that IsDate rejects adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    Dim qCriteria = m_DataQuery.NewQueryCriteria
                    qCriteria.colname = "Creat_DT"
                    qCriteria.value = CDate(value)
                    qCriteria.op = DataqueryOps._Equals
                    qCriteria.TruncDate = True
                    qCriteria.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

#Region "GreaterThan"
    ''' <summary>
    ''' Takes a Date rather than a String, so there is no parsing or blank check and the criterion
    ''' is always added; a Nothing argument arrives as Date.MinValue.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

#End Region

#Region "LessThan"
    ''' <summary>
    ''' Less-than on Creat_DT, equally unguarded; combining it with GreaterThan adds two separate
    ''' criteria rather than the single Between criterion that the Range methods build.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(value As Date)

        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

#End Region
#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Creat_DT null test with the "DateTime" label.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()

        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Creat_DT not-null test.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()

        m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Creat_BY"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Creat_BY as text, without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Creat_BY with the trailing True; a fragment of an entry stored in the column can
    ''' be passed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Creat_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Creat_BY with the shared codes; an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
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
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Creat_BY; empty adds nothing, Nothing throws at Count.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Creat_BY"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Creat_BY null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()

        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Creat_BY not-null test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()

        m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Mod_DT"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Mod_DT after IsDate; no TruncDate is set, unlike SetWhere_Mod_DT_DateTrunc.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("Mod_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
                End If

            End If
        End If

    End Sub

#End Region

#Region "Range"
    ''' <summary>
    ''' Forwards to the three-argument Range overload with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        'default date part only for trunc
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same logic as the Creat_DT range: Between when both ends parse, start-only _Equals when just
    ''' the start parses, nothing when the start is blank or fails to parse.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' want to assume the day as whole time via truncate function

        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' A non-blank EndValue that fails IsDate is dropped without notice, turning the
                ' range into a single start-date equality.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim qCriteria = m_DataQuery.NewQueryCriteria
                    qCriteria.colname = "Mod_DT"
                    qCriteria.value = CDate(StartValue)
                    ' Start and end are stored as given, with no swap when the start is later than
                    ' the end.
                    qCriteria.Endvalue = CDate(EndValue)
                    qCriteria.op = DataqueryOps.Between ' between assume inclusive low and high
                    qCriteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    ' only start date given
                    Dim qCriteria = m_DataQuery.NewQueryCriteria
                    qCriteria.colname = "Mod_DT"
                    qCriteria.value = CDate(StartValue)
                    ' Start-only fallback, with TruncDate from the caller's flag and DataType
                    ' "DateTime".
                    qCriteria.op = DataqueryOps._Equals
                    qCriteria.TruncDate = TruncDateField
                    qCriteria.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Equality on Mod_DT with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    Dim qCriteria = m_DataQuery.NewQueryCriteria
                    qCriteria.colname = "Mod_DT"
                    qCriteria.value = CDate(value)
                    qCriteria.op = DataqueryOps._Equals
                    qCriteria.TruncDate = True
                    qCriteria.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

#Region "GreaterThan"
    ''' <summary>
    ''' Unguarded greater-than on Mod_DT taking a Date; always adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

#End Region

#Region "LessThan"
    ''' <summary>
    ''' Unguarded less-than on Mod_DT taking a Date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(value As Date)

        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

#End Region
#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Mod_DT null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()

        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Mod_DT not-null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()

        m_DataQuery.AddCriteria("Mod_DT", "", "DateTime", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Mod_BY"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Mod_BY as text without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Mod_BY with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Mod_BY with the shared codes.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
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
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Mod_BY"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Mod_BY null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()

        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Mod_BY not-null test.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()

        m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Activ_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Activ_YN; "Y" here filters the category rows themselves, separate from the
    ''' Item-level Activ_YN test inside SetWhere_CategoryHasItemInStoreCatalog.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Activ_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Activ_YN; with value "Y" and code "" it adds Activ_YN _Equals "Y"
    ''' without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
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
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Activ_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Activ_YN null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()

        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Activ_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()

        m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Account_Set_ID"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on Account_Set_ID; zero, blank and non-numeric values add nothing.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' "0" is treated as no account set chosen and skipped.
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Account_Set_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Account_Set_ID with the raw string and no zero exclusion.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Account_Set_ID; entries are not validated as numbers.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Account_Set_ID"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Account_Set_ID null test.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNull()

        m_DataQuery.AddCriteria("Account_Set_ID", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Account_Set_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNotNull()

        m_DataQuery.AddCriteria("Account_Set_ID", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Product_Group_TX"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Product_Group_TX without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Product_Group_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Product_Group_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Product_Group_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Product_Group_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Product_Group_TX with the shared codes; an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Product_Group_TX", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Product_Group_TX.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Product_Group_TX"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Product_Group_TX null test.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_IsNull()

        m_DataQuery.AddCriteria("Product_Group_TX", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Product_Group_TX not-null test.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_IsNotNull()

        m_DataQuery.AddCriteria("Product_Group_TX", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Default_Tax_ID1"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on Default_Tax_ID1; the six Default_Tax_ID columns each get their own
    ''' identical set of methods, differing only in column name.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' Zero is skipped, so an unset tax selection of "0" leaves Default_Tax_ID1
                    ' unfiltered.
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Default_Tax_ID1", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Default_Tax_ID1 with the raw string.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Default_Tax_ID1", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Default_Tax_ID1.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Default_Tax_ID1"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID1 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_IsNull()

        m_DataQuery.AddCriteria("Default_Tax_ID1", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID1 not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID1_IsNotNull()

        m_DataQuery.AddCriteria("Default_Tax_ID1", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Default_Tax_ID2"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on Default_Tax_ID2; "4" becomes the Decimal 4 and "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Default_Tax_ID2", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Default_Tax_ID2 with the raw string; zero is accepted.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Default_Tax_ID2", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Default_Tax_ID2.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Default_Tax_ID2"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID2 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_IsNull()

        m_DataQuery.AddCriteria("Default_Tax_ID2", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID2 not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID2_IsNotNull()

        m_DataQuery.AddCriteria("Default_Tax_ID2", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Default_Tax_ID3"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on Default_Tax_ID3 under the same zero and non-numeric rules.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Default_Tax_ID3", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Default_Tax_ID3 with the raw string.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Default_Tax_ID3", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Default_Tax_ID3.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Default_Tax_ID3"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID3 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_IsNull()

        m_DataQuery.AddCriteria("Default_Tax_ID3", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID3 not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID3_IsNotNull()

        m_DataQuery.AddCriteria("Default_Tax_ID3", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Default_Tax_ID4"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on Default_Tax_ID4 under the same rules.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Default_Tax_ID4", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Default_Tax_ID4 with the raw string.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Default_Tax_ID4", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Default_Tax_ID4.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Default_Tax_ID4"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID4 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_IsNull()

        m_DataQuery.AddCriteria("Default_Tax_ID4", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID4 not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID4_IsNotNull()

        m_DataQuery.AddCriteria("Default_Tax_ID4", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Default_Tax_ID5"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on Default_Tax_ID5 under the same rules.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Default_Tax_ID5", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Default_Tax_ID5 with the raw string.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Default_Tax_ID5", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Default_Tax_ID5.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Default_Tax_ID5"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID5 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_IsNull()

        m_DataQuery.AddCriteria("Default_Tax_ID5", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID5 not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID5_IsNotNull()

        m_DataQuery.AddCriteria("Default_Tax_ID5", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Default_Tax_ID6"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on Default_Tax_ID6 under the same rules.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Default_Tax_ID6", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Default_Tax_ID6 with the raw string.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Default_Tax_ID6", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Default_Tax_ID6.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Default_Tax_ID6"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID6 null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_IsNull()

        m_DataQuery.AddCriteria("Default_Tax_ID6", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Default_Tax_ID6 not-null test.
    ''' </summary>
    Public Sub SetWhere_Default_Tax_ID6_IsNotNull()

        m_DataQuery.AddCriteria("Default_Tax_ID6", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Exclude_From_Report_YN"

#Region "Equals"
    ''' <summary>
    ''' Exact match on Exclude_From_Report_YN without the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
            End If
        End If

    End Sub

#End Region

#Region "Contains"
    ''' <summary>
    ''' Contains on Exclude_From_Report_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_Contains(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If

    End Sub

#End Region

#Region "StartsWith"
    ''' <summary>
    ''' StartsWith on Exclude_From_Report_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_StartsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Startswith, True)
            End If
        End If

    End Sub

#End Region

#Region "EndsWith"
    ''' <summary>
    ''' EndsWith on Exclude_From_Report_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_EndsWith(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If

    End Sub

#End Region

#Region "Equals_ignoreCase"
    ''' <summary>
    ''' _Equals on Exclude_From_Report_YN with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_EqualsNoCase(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

#End Region

#Region "Where_Option"
    ''' <summary>
    ''' Option-code dispatcher for Exclude_From_Report_YN with the shared codes.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN(value As String, QueryOption As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Contains, True)
                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.Startswith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Exclude_From_Report_YN", value, "String", DataqueryOps._Equals, True)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Exclude_From_Report_YN.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Exclude_From_Report_YN"
            qCriteriaIn.op = DataqueryOps.InQuery 'ok only for strings
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Exclude_From_Report_YN null test.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_IsNull()

        m_DataQuery.AddCriteria("Exclude_From_Report_YN", "", "String", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Exclude_From_Report_YN not-null test.
    ''' </summary>
    Public Sub SetWhere_Exclude_From_Report_YN_IsNotNull()

        m_DataQuery.AddCriteria("Exclude_From_Report_YN", "", "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "StoreLiveCloud_Category_ID"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on StoreLiveCloud_Category_ID; zero, blank and non-numeric values add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Category_ID_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on StoreLiveCloud_Category_ID with the raw string; "0" adds a criterion here
    ''' where Equals would skip it.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Category_ID_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on StoreLiveCloud_Category_ID.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Category_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "StoreLiveCloud_Category_ID"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional StoreLiveCloud_Category_ID null test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Category_ID_IsNull()

        m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional StoreLiveCloud_Category_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_Category_ID_IsNotNull()

        m_DataQuery.AddCriteria("StoreLiveCloud_Category_ID", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "StoreLiveCloud_LastLocalUpdate_DT"

#Region "Equals"
    ''' <summary>
    ''' Exact match on StoreLiveCloud_LastLocalUpdate_DT after IsDate, with no TruncDate setting.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", CType(value, Date), "DateTime", DataqueryOps._Equals)
                End If

            End If
        End If

    End Sub

#End Region

#Region "Range"
    ''' <summary>
    ''' Forwards to the three-argument range overload with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String)
        'default date part only for trunc
        SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Between when both ends parse as dates, start-only _Equals when only the start does, nothing
    ''' when the start is blank or unparseable.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)
        ' want to assume the day as whole time via truncate function

        If StartValue IsNot Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim) Then
                ' A Nothing EndValue fails IsDate without raising and selects the start-only
                ' branch.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim qCriteria = m_DataQuery.NewQueryCriteria
                    qCriteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    qCriteria.value = CDate(StartValue)
                    qCriteria.Endvalue = CDate(EndValue)
                    qCriteria.op = DataqueryOps.Between ' between assume inclusive low and high
                    ' TruncDate follows the caller's flag on the Between criterion.
                    qCriteria.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    ' only start date given
                    Dim qCriteria = m_DataQuery.NewQueryCriteria
                    qCriteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    qCriteria.value = CDate(StartValue)
                    qCriteria.op = DataqueryOps._Equals
                    qCriteria.TruncDate = TruncDateField
                    ' Start-only fallback with DataType "DateTime".
                    qCriteria.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Equality on StoreLiveCloud_LastLocalUpdate_DT with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_DateTrunc(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsDate(value) Then
                    Dim qCriteria = m_DataQuery.NewQueryCriteria
                    qCriteria.colname = "StoreLiveCloud_LastLocalUpdate_DT"
                    qCriteria.value = CDate(value)
                    qCriteria.op = DataqueryOps._Equals
                    qCriteria.TruncDate = True
                    qCriteria.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

#Region "GreaterThan"
    ''' <summary>
    ''' Unguarded greater-than taking a Date; always adds a criterion, so the caller decides whether
    ''' a filter is wanted.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_GreaterThan(value As Date)

        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.GreaterThan)

    End Sub

#End Region

#Region "LessThan"
    ''' <summary>
    ''' Unguarded less-than taking a Date.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_LessThan(value As Date)

        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", value, "DateTime", DataqueryOps.LessThan)

    End Sub

#End Region
#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional StoreLiveCloud_LastLocalUpdate_DT null test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNull()

        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", "", "DateTime", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional StoreLiveCloud_LastLocalUpdate_DT not-null test.
    ''' </summary>
    Public Sub SetWhere_StoreLiveCloud_LastLocalUpdate_DT_IsNotNull()

        m_DataQuery.AddCriteria("StoreLiveCloud_LastLocalUpdate_DT", "", "DateTime", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region
#Region "Tax_Code_ID"

#Region "Equals"
    ''' <summary>
    ''' Numeric exact match on Tax_Code_ID; zero, blank and non-numeric values add nothing, and "2"
    ''' becomes the Decimal 2.
    ''' </summary>
    Public Sub SetWhere_Tax_Code_ID_Equals(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    If CDbl(value) <> 0 Then
                        ' assume this is what we want
                        m_DataQuery.AddCriteria("Tax_Code_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
                    End If
                End If

            End If
        End If

    End Sub

#End Region
    'added for >code
#Region "GreaterThan"
    ''' <summary>
    ''' Greater-than on Tax_Code_ID with the raw string and no zero exclusion.
    ''' </summary>
    Public Sub SetWhere_Tax_Code_ID_GreaterThan(value As String)

        If value IsNot Nothing Then
            If Not String.IsNullOrEmpty(value.Trim) Then
                If IsNumeric(value) Then
                    ' could verify direction, could throw error, could just
                    ' ignore
                    m_DataQuery.AddCriteria("Tax_Code_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If

            End If
        End If

    End Sub

#End Region

#Region "IN_List"
    ''' <summary>
    ''' Static IN list on Tax_Code_ID; entries are not validated as numbers.
    ''' </summary>
    Public Sub SetWhere_Tax_Code_ID_IN_List(values As List(Of String))

        If values.Count > 0 Then
            Dim qCriteriaIn = MyBase.DataQuery.NewQueryCriteria
            qCriteriaIn.colname = "Tax_Code_ID"
            qCriteriaIn.op = DataqueryOps.InQuery ' ok for decimal .. list of values for read as formatted
            qCriteriaIn.StaticInValues = values
        End If

    End Sub
#End Region

#Region "IS_NULL"
    ''' <summary>
    ''' Unconditional Tax_Code_ID null test.
    ''' </summary>
    Public Sub SetWhere_Tax_Code_ID_IsNull()

        m_DataQuery.AddCriteria("Tax_Code_ID", "", "Decimal", DataqueryOps.IsNull)

    End Sub

#End Region

#Region "IS_NOT_NULL"
    ''' <summary>
    ''' Unconditional Tax_Code_ID not-null test.
    ''' </summary>
    Public Sub SetWhere_Tax_Code_ID_IsNotNull()

        m_DataQuery.AddCriteria("Tax_Code_ID", "", "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#End Region

End Class
