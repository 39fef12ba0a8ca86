' Builds the filter conditions for a report query over warehouse stock rows with item, department,
' category, manufacturer, vendor, location, price, quantity and product expiration columns. Each
' public SetWhere method turns one caller value into one condition on one column: the column name,
' a type tag ("Decimal", "String" or "DateTime") and a DataqueryOps operator. The condition goes
' either to m_DataQuery.AddCriteria or onto a criteria object taken from NewQueryCriteria. Setters
' whose value string is Nothing or only whitespace return without adding anything, so unfilled
' search fields can be passed straight through.
Imports System
Imports System.Collections.Generic
Imports GalriVik

''' <summary>
''' Declares no fields of its own; every setter writes through m_DataQuery or DataQuery, neither of
''' which is declared here. Numeric columns share one set of guards, text columns another, and
''' Product_Exp_DT has its own date handling, so a change to one rule has to be repeated for every
''' column of that kind to keep them consistent.
''' </summary>
Public Class V_WarehouseItemsWithExpirationReportQueryHelper
    Inherits BaseQueryHelper


#Region " Generated Code "

    ''' <summary>
    ''' Sets up a Where criteria to limit query results to rows whose
    ''' Location_Qty_NR is not equal to the specified quantity.
    ''' </summary>
    Public Sub SetWhere_Location_Qty_NR_NotEqualTo(ByVal Qty As Decimal)

        ' The quantity arrives already typed as Decimal, so there is no parsing, no blank check
        ' and no zero guard; a Qty of 0 is stored as the value as given. The object comes from
        ' DataQuery.NewQueryCriteria and is filled field by field instead of going through
        ' m_DataQuery.AddCriteria, and no DataType is set on it.
        Dim lcrt As DataQueryCriteria
        lcrt = DataQuery.NewQueryCriteria
        lcrt.colname = "Location_Qty_NR"
        lcrt.op = DataqueryOps.NotEqual
        lcrt.value = Qty


    End Sub


    ''' <summary>
    ''' Filters Item_ID to one exact number given as text. Blank, non-numeric and zero inputs all
    ''' add nothing, so a zero key can never be matched through this method.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)


        ' AndAlso stops evaluation when value is Nothing; with a plain And, value.Trim would still
        ' run and raise NullReferenceException. Whitespace-only input such as "   " counts as
        ' empty.
        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            ' The test value = 0 is late-bound: the string is converted to a number first, so "0",
            ' "0.00" and "-0" all count as zero and exit. OrElse matters here, because for text
            ' like "abc" that conversion would throw InvalidCastException; IsNumeric fails first
            ' and the comparison is skipped.
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            ' CDec converts the checked text before the call, so the criterion carries a Decimal
            ' rather than a string; "042" becomes 42.
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, there is no zero guard, so "0" adds Item_ID &gt; 0, and "-5" is
    ''' accepted too.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            ' The text goes on unconverted, with only the "Decimal" tag describing it, so turning
            ' it into a number is left to AddCriteria.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Restricts Item_ID to a set of values. Reading values.Count on a Nothing list raises
    ''' NullReferenceException, and an empty list adds nothing. The entries stay strings and get no
    ''' IsNumeric check, unlike the single-value setters.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            ' The object is filled in place, and this method never calls AddCriteria, so whether
            ' it joins the query rests on what NewQueryCriteria does with the objects it hands
            ' out.
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Item_ID"
            lcrt.op = DataqueryOps.InQuery
            ' The caller's list is handed over as it is, with no trimming or duplicate removal, so
            ' blank or repeated entries reach the InQuery condition as given.
            lcrt.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Added unconditionally; String.Empty only fills the value slot, so the column, the "Decimal"
    ''' tag and the IsNull operator are what define the condition.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same shape as the IsNull setter, with only the operator changed.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Name_TX, called without the trailing True argument that the NoCase, Contains,
    ''' StartsWith and EndsWith setters pass; that flag is the only difference from
    ''' SetWhere_Name_TX_EqualsNoCase.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)


        ' The blank test trims, but the value passed on is the untrimmed string, so "  Milk" keeps
        ' its leading spaces in the condition.
        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match with the trailing True flag; the text is passed as typed, with no wildcard
    ''' characters added here, so any pattern building happens behind DataqueryOps.Contains.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match; same guard and flag as the Contains setter, with the StartsWith operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match; same guard and flag as the Contains setter, with the EndsWith operator.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the plain _Equals operator, like SetWhere_Name_TX_Equals, but adds the trailing True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Chooses the Name_TX operator from an option code: "C" contains, "E" or "" exact, "SW" starts
    ''' with, "EW" ends with, "ENC" exact with the trailing True flag. Any other code, such as "X",
    ''' falls through every branch and adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' The value guard runs before the option is looked at, so a blank value adds nothing
        ' whatever the code is.
        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            ' A QueryOption of Nothing compares equal to "" under Visual Basic string comparison,
            ' so it lands in the exact-match branch below instead of being ignored.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same shape as the Item_ID list setter, on the text column: a Nothing list throws on Count,
    ''' and an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Name_TX"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty fills the value slot; the "String" tag and IsNull operator carry the meaning.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Dept_ID filter with the shared numeric guard: "3" adds Dept_ID = 3, while "", "x" and
    ''' "0" add nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            ' IsNumeric runs first; a string such as "12a" fails it, and the zero test after
            ' OrElse would otherwise throw while converting it.
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Only IsNumeric is checked, so "0" and negative numbers are accepted; "10" adds Dept_ID &gt;
    ''' 10 with the text left unconverted.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list raises NullReferenceException on Count; the department IDs in the list are
    ''' passed on as strings without numeric checks.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Dept_ID"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Added unconditionally, with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Dept_Name_TX without the trailing flag, mirroring SetWhere_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match with the trailing True flag; whitespace-only text is skipped by the guard.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the department name, same guard as the other text setters.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the department name, same guard as the other text setters.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The trailing True argument is what sets this apart from SetWhere_Dept_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option codes and branch order as SetWhere_Name_TX, applied to Dept_Name_TX; adding or
    ''' changing a code means editing every dispatcher of this kind.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Department names go to the InQuery condition as given; a Nothing list throws, an empty one
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Dept_Name_TX"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Category_ID filter; zero and non-numeric text are treated as no filter at all.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            ' For "0.5", IsNumeric passes and 0.5 = 0 is false, so the value continues to CDec as
            ' 0.5; only text whose numeric value is zero exits here.
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than filter on Category_ID; "0" is accepted and adds Category_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; entries are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Category_ID"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Category_Name_TX match without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the category name with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag, the counterpart of
    ''' SetWhere_Category_Name_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' With QueryOption "SW" and value "Fro", adds a StartsWith condition on Category_Name_TX with
    ''' the flag set; with "EW" the same text becomes an EndsWith condition; an unknown code adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Category_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Category names reach the InQuery condition unchanged; a Nothing list throws, an empty one
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Category_Name_TX"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Category_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Mfg_ID filter: "25" adds Mfg_ID = 25 as a Decimal, while "0", "0.0" and blank add
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            ' The zero test converts the string late-bound; reaching it only after IsNumeric keeps
            ' that conversion from throwing.
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Mfg_ID; no zero guard, and the text is passed on unconverted.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Mfg_ID"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Mfg_Name_TX match without the trailing flag; the value is not trimmed.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the manufacturer name with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Mfg_Name_TX_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mfg_Name_TX_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mfg_Name_TX_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same code table as the other text dispatchers: "C", "E" or "", "SW", "EW", "ENC"; anything
    ''' else adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Manufacturer names go to InQuery as given; a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Mfg_Name_TX"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mfg_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Vendor_ID filter; a vendor ID of zero cannot be selected here because of the zero
    ''' guard.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Vendor_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" passes here and adds Vendor_ID &gt; 0, unlike the Equals setter.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Vendor_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list raises NullReferenceException; entries stay strings.
    ''' </summary>
    Public Sub SetWhere_Vendor_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Vendor_ID"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_ID_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Vendor_Name_TX match without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the vendor name with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Vendor name dispatcher; a blank value returns before any code is examined.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Vendor names reach InQuery unchanged; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Vendor_Name_TX"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Default_Vendor_YN is tagged "String" and is given the full text set of setters; nothing here
    ''' limits the value to particular letters, so "yes" would be passed just like "Y".
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Default_Vendor_YN with the trailing True flag, like the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Default_Vendor_YN_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Default_Vendor_YN_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True flag; the only difference from the Equals setter above.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Same option codes as the other text dispatchers, applied to Default_Vendor_YN.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Default_Vendor_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; values are passed through without a check.
    ''' </summary>
    Public Sub SetWhere_Default_Vendor_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Default_Vendor_YN"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Default_Vendor_YN_IsNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Default_Vendor_YN_IsNotNull()
        m_DataQuery.AddCriteria("Default_Vendor_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' VendorPartNo is handled purely as text, so a part number such as "00123" keeps its leading
    ''' zeros instead of being converted to a number.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the part number with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Part number dispatcher; the value is checked for blankness, the option code is not.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("VendorPartNo", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Part numbers go to InQuery as strings; a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_VendorPartNo_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "VendorPartNo"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_VendorPartNo_IsNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_VendorPartNo_IsNotNull()
        m_DataQuery.AddCriteria("VendorPartNo", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact match on Product_Exp_DT from date text. IsDate screens out unparseable text such as
    ''' "soon", and CDate converts before the call so the criterion holds a Date; this path does not
    ''' touch TruncDate.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            ' IsDate and CDate follow the current culture's date rules, so the same text can be
            ' accepted or read differently on machines with other regional settings.
            If Not IsDate(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form that passes True for TruncDateField, so callers who do not choose get the
    ''' TruncDate flag set.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)

        Call SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)

    End Sub

    ''' <summary>
    ''' Builds either a Between condition or a single-date equality, depending on which bounds
    ''' parse. Only StartValue is checked for blankness; EndValue may be Nothing or empty, and
    ''' IsDate then returns False for it.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If StartValue IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Both bounds parse: the range runs from StartValue to EndValue as given, and their
            ' order is not checked, so a start later than the end is passed through unchanged.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim lcrt As DataQueryCriteria
                ' Built field by field through m_DataQuery.NewQueryCriteria so that Endvalue and
                ' TruncDate, which none of the AddCriteria calls here pass, can be set.
                lcrt = m_DataQuery.NewQueryCriteria
                lcrt.colname = "Product_Exp_DT"
                lcrt.value = CDate(StartValue)
                lcrt.Endvalue = CDate(EndValue)
                lcrt.op = DataqueryOps.Between
                lcrt.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim lcrt As DataQueryCriteria
                lcrt = m_DataQuery.NewQueryCriteria
                lcrt.colname = "Product_Exp_DT"
                lcrt.value = CDate(StartValue)
                lcrt.op = DataqueryOps._Equals
                lcrt.TruncDate = TruncDateField
                lcrt.DataType = "DateTime"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Exact match on the expiration date with TruncDate forced on; it builds the same object as
    ''' the single-date branch of the range setter called with TruncDateField True. Blank or
    ''' unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)

        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim lcrt As DataQueryCriteria
                lcrt = m_DataQuery.NewQueryCriteria
                lcrt.colname = "Product_Exp_DT"
                lcrt.value = CDate(value)
                lcrt.op = DataqueryOps._Equals
                lcrt.TruncDate = True
                lcrt.DataType = "DateTime"
            End If

        End If

    End Sub

    ''' <summary>
    ''' Takes a DateTime directly, so there is no parsing or blank check, and TruncDate is not set;
    ''' the value, time of day included, is passed as given.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As DateTime)


        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Mirror of the GreaterThan setter with the LessThan operator; it also takes a typed DateTime
    ''' and does no validation.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As DateTime)

        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Added unconditionally; String.Empty fills the value slot next to the "DateTime" tag.
    ''' </summary>
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Warehouse_Name_TX match without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the warehouse name with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Warehouse name dispatcher using the shared code table; unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Warehouse names reach InQuery unchanged; a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Warehouse_Name_TX"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Warehouse_ID filter; "7" adds Warehouse_ID = 7, while "0" and blank add nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' No zero guard here; the text is passed on unconverted with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws; warehouse IDs are not checked for being numeric.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Warehouse_ID"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Warehouse_Location_ID filter under the shared numeric guard; a location ID of zero
    ''' cannot be selected here.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            ' Late-bound zero test, reached only after IsNumeric has passed so the conversion
            ' cannot throw.
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Warehouse_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Accepts "0" and negative numbers, since only IsNumeric is checked.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Location IDs go to InQuery as strings; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Warehouse_Location_ID"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Location_Name_TX match without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the location name with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Location name dispatcher with the same code table as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Location names reach InQuery unchanged; a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Location_Name_TX"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Because of the zero guard, "0" adds nothing here, so this setter cannot select rows whose
    ''' Qty_NR is zero; "12" adds Qty_NR = 12.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" is accepted here and adds Qty_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Quantities stay strings in the InQuery values, with no numeric check.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Qty_NR"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' "19.99" passes IsNumeric, is not zero, and becomes 19.99 through CDec; "0.00" exits as zero.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Reg_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Reg_Price_NR; the price text is handed on unconverted.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Reg_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; prices are not validated.
    ''' </summary>
    Public Sub SetWhere_Reg_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Reg_Price_NR"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Reg_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Current_Price_NR filter under the shared numeric guard; a zero price cannot be matched
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Current_Price_NR_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Current_Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" passes and adds Current_Price_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Current_Price_NR_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Current_Price_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Prices go to InQuery as strings; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Current_Price_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Current_Price_NR"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Current_Price_NR_IsNull()
        m_DataQuery.AddCriteria("Current_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Current_Price_NR_IsNotNull()
        m_DataQuery.AddCriteria("Current_Price_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Shelf_Location_ID is tagged "String" despite its name, so it gets the text setters, with no
    ''' numeric check and no zero guard; "A-03" is a valid value.
    ''' </summary>
    Public Sub SetWhere_Shelf_Location_ID_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the shelf location with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Shelf_Location_ID_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Location_ID_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Location_ID_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Location_ID_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Shelf location dispatcher; the option code set matches the other text dispatchers.
    ''' </summary>
    Public Sub SetWhere_Shelf_Location_ID(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Shelf_Location_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Shelf location values reach InQuery unchanged; a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Shelf_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Shelf_Location_ID"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Shelf_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Shelf_Location_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Shelf_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Shelf_Location_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Shelf_Location_Name_TX match without the trailing flag.
    ''' </summary>
    Public Sub SetWhere_Shelf_Location_Name_TX_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the shelf location name with the trailing True flag.
    ''' </summary>
    Public Sub SetWhere_Shelf_Location_Name_TX_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Location_Name_TX_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Location_Name_TX_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Shelf_Location_Name_TX_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Shelf location name dispatcher; a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Shelf_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("Shelf_Location_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; an empty one adds nothing.
    ''' </summary>
    Public Sub SetWhere_Shelf_Location_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Shelf_Location_Name_TX"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Shelf_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Shelf_Location_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Shelf_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Shelf_Location_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Inventory filter under the shared numeric guard; "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Inventory_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Inventory; "0" is accepted and adds Inventory &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Inventory", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Inventory values stay strings in the InQuery list.
    ''' </summary>
    Public Sub SetWhere_Inventory_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Inventory"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Inventory_IsNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Inventory_IsNotNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Value_NR filter; "150.5" becomes 150.5 through CDec, while "0" and blank add nothing.
    ''' </summary>
    Public Sub SetWhere_Value_NR_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Value_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Value_NR with the text passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Value_NR_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Value_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; values are not validated.
    ''' </summary>
    Public Sub SetWhere_Value_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Value_NR"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Value_NR_IsNull()
        m_DataQuery.AddCriteria("Value_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Value_NR_IsNotNull()
        m_DataQuery.AddCriteria("Value_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC_TX is text, so codes with leading zeros keep them and are matched as strings, not
    ''' numbers.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the UPC with the trailing True flag; a partial code such as "0412" is
    ''' passed as typed.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)


        If value IsNot Nothing AndAlso
                                  Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' UPC dispatcher using the shared code table; "SW" with a partial code adds a prefix
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = "" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If

    End Sub

    ''' <summary>
    ''' UPC values reach InQuery unchanged; a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "UPC_TX"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Cost_NR filter; a zero cost cannot be matched because of the zero guard.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Cost_NR; "0" is accepted here.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Costs go to InQuery as strings; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Cost_NR"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Location_Qty_NR filter from text; unlike SetWhere_Location_Qty_NR_NotEqualTo at the
    ''' top, which takes a Decimal, this one parses and rejects zero.
    ''' </summary>
    Public Sub SetWhere_Location_Qty_NR_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Location_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' "0" passes and adds Location_Qty_NR &gt; 0, with the text passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Location_Qty_NR_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Location_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws on Count; quantities stay strings.
    ''' </summary>
    Public Sub SetWhere_Location_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Location_Qty_NR"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Location_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Location_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Location_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Location_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Exact Case_Qty_NR filter under the shared numeric guard; "24" adds Case_Qty_NR = 24, "0"
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_Equals(ByVal value As String)


        If value IsNot Nothing AndAlso
                Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) OrElse value = 0 Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Case_Qty_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Case_Qty_NR; only IsNumeric is checked.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_GreaterThan(ByVal value As String)


        If value IsNot Nothing AndAlso
                        Not String.IsNullOrEmpty(value.Trim) Then
            If Not IsNumeric(value) Then
                Exit Sub
            End If
            m_DataQuery.AddCriteria("Case_Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Case quantities reach InQuery as given; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim lcrt As DataQueryCriteria
            lcrt = DataQuery.NewQueryCriteria
            lcrt.colname = "Case_Qty_NR"
            lcrt.op = DataqueryOps.InQuery
            lcrt.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Case_Qty_NR_IsNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Added unconditionally, with String.Empty in the value slot next to the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Case_Qty_NR_IsNotNull()
        m_DataQuery.AddCriteria("Case_Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region


End Class
