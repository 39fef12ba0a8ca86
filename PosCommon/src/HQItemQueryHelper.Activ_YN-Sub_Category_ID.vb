' Builds filter conditions for item records on a query object held by the class, one column at a
' time. Most setters check their input and then make one AddCriteria call on m_DataQuery with a
' column name, a value, a type name ("String" or "Decimal") and a DataqueryOps operator. The
' IN-list setters instead get a criteria object from DataQuery.NewQueryCriteria and fill in its
' column, operator and value list. String columns get exact, contains, starts-with, ends-with,
' EqualsNoCase, option-code, IN-list and null filters; numeric ID columns get equals,
' greater-than, IN-list and null filters. Blank or unusable input is skipped quietly rather than
' raising, so callers can pass raw form fields to several setters without checking them first.
Option Explicit On
Option Strict On

Imports GalriVik

Partial Public Class HQItemQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds one filter on Activ_YN, with the operator picked by QueryOption: "C" is contains, "E"
    ''' or empty is equals, "SW" is starts-with, "EW" is ends-with and "ENC" is equals with the
    ''' trailing True argument. Any other code, such as "X", adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String,
                                 ByVal QueryOption As String)
        ' Nothing is tested before Trim is called, so a Nothing value never reaches value.Trim. A
        ' value of only spaces, such as "   ", counts as blank and is skipped. Trim is used only
        ' for this test, so " Y" passes through with its leading space.
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Branches are tested from top to bottom, so at most one AddCriteria call runs for
            ' each call.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, _
                        "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty option code is caught here. The empty-string test in the later "ENC"
                ' branch is therefore never reached by an empty code, and that branch runs only
                ' for "ENC". This branch is the only one that passes no trailing True.
                m_DataQuery.AddCriteria("Activ_YN", value, _
                        "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, _
                        "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, _
                        "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Uses the same column and _Equals operator as the "E" branch and differs only by
                ' the trailing True.
                m_DataQuery.AddCriteria("Activ_YN", value, _
                        "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Limits Activ_YN to a fixed set of values. values must not be Nothing, because Count is read
    ''' without a check; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            ' This setter builds the criterion itself from Me.DataQuery.NewQueryCriteria and sets
            ' column, operator and value list directly instead of calling AddCriteria. The entries
            ' are not trimmed, blank-checked or deduplicated.
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Activ_YN"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so unlike the value-based setters it is never skipped. String.Empty fills
    ''' the value argument of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, _
                 "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, _
                 "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Plain equality on Serving_Size_Name_TX. It passes no trailing True, while the contains,
    ''' starts-with, ends-with and EqualsNoCase variants below do.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same blank guard as every string setter. The untrimmed value is what AddCriteria
    ''' receives, so "  cup" keeps its leading spaces.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Operator is StartsWith with the trailing True; apart from that it matches the contains
    ''' setter above.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as the Equals setter above except for the trailing True. It gives the same criterion
    ''' that the "ENC" code gives in the option-code setter below.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option codes and branch order as SetWhere_Activ_YN. For example, ("Cup", "SW")
    ''' adds a StartsWith criterion, while ("Cup", "Q") or (" ", "C") adds none.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX(ByVal value As String,
                                             ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serving_Size_Name_TX", value, _
                        "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Follows the IN-list pattern used for Activ_YN. A Nothing list fails on Count, and an empty
    ''' list does nothing.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Serving_Size_Name_TX"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds an IsNull criterion on Serving_Size_Name_TX; the String.Empty value comes from
    ''' no caller input.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, _
                 "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Serving_Size_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serving_Size_Name_TX", String.Empty, _
                 "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Serving_Size_Per_Container_TX is filtered as a "String" column. Numeric-looking input such
    ''' as "2.5" is passed as text and never checked with IsNumeric, unlike the Decimal setters
    ''' further down.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains search with the trailing True; blank or Nothing input is skipped.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Serving_Size_Per_Container_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Serving_Size_Per_Container_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Equality with the trailing True; otherwise the same as the Equals setter for this column.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same dispatch as the other option-code setters. An empty QueryOption gives plain
    ''' _Equals without the trailing True, and "ENC" gives _Equals with it.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX(ByVal value As String,
                                                      ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", value, _
                        "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The entries in values reach StaticInValues exactly as given; nothing here checks them.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Serving_Size_Per_Container_TX"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNull()
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, _
                 "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds the criterion; it has no guard because it takes no input.
    ''' </summary>
    Public Sub SetWhere_Serving_Size_Per_Container_TX_IsNotNull()
        m_DataQuery.AddCriteria("Serving_Size_Per_Container_TX", String.Empty, _
                 "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Filters Mfg_ID by one number. The AndAlso chain stops at the first failing test, so CDbl
    ''' runs only on strings that IsNumeric accepts. For example, "42" becomes Decimal 42 and is
    ''' added; "abc", "" and Nothing are skipped. "0" and "0.00" are also skipped because CDbl gives
    ''' 0, so this setter can never filter for an ID of zero.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            ' CDec converts the text to Decimal before it is stored. A string that CDbl accepts
            ' but Decimal cannot hold, such as "1E30", raises an OverflowException here.
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals setter, there is no zero test, so "0" is accepted and gives Mfg_ID greater
    ''' than 0. The value is passed as the original string with the "Decimal" type name, not
    ''' converted with CDec.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The values are strings even though Mfg_ID is a Decimal column. They are not checked with
    ''' IsNumeric, and nothing here converts them.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Mfg_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Passes the "Decimal" type name, as the other Mfg_ID setters do; the empty value is not
    ''' converted.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Uses the same rules as the Mfg_ID Equals setter. For example, "7" adds Category_ID = 7. "-3"
    ''' is numeric and non-zero, so negative IDs pass, while "0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Category_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric string, including "0" and negatives. For example, "-1" is passed as the
    ''' string "-1" with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Category_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion on Category_ID from the caller's strings; an empty list leaves
    ''' the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Category_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds an IsNull criterion on Category_ID; there is no input to check.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' The tests run in order: Nothing, blank, IsNumeric, then non-zero. Because of that order,
    ''' Trim and CDbl never see a value that would make them throw. " 15 " passes all four tests and
    ''' CDec turns it into 15.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Ref_Custom_ID, with the raw numeric string passed as the value.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Custom_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Same IN-list pattern. A Nothing list raises an exception on Count instead of being skipped.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Ref_Custom_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Tax_YN uses the String setters, so a value such as "Y" is compared as text with plain
    ''' _Equals and no trailing True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith with the trailing True; blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same as the Tax_YN Equals setter plus the trailing True; it matches what the "ENC" option
    ''' code produces.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option-code dispatch as the other string columns. For example, ("N", "E") and
    ''' ("N", "") both add plain _Equals, ("N", "ENC") adds _Equals with True, and ("N", "EQ") adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String,
                                ByVal QueryOption As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, _
                        "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Restricts Tax_YN to the listed strings; the list is assigned to StaticInValues without
    ''' checks.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Tax_YN"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, _
                 "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Always adds an IsNotNull criterion on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, _
                 "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Tax1_ID through Tax6_ID each follow the same five-setter pattern as Mfg_ID. Here "3" adds
    ''' Tax1_ID = 3, while "0", "x" and "  " add nothing.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax1_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' No zero test here, so "0" is accepted; the string is passed unconverted with the "Decimal"
    ''' type name.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax1_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion on Tax1_ID from the given strings; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax1_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Tax1_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax1_ID_IsNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax1_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax1_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same guard as Tax1_ID: the value must be present, non-blank, numeric and non-zero before
    ''' CDec is applied.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax2_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Greater-than on Tax2_ID, taking any string that IsNumeric accepts.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax2_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax2_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Tax2_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Always adds an IsNull criterion on Tax2_ID.
    ''' </summary>
    Public Sub SetWhere_Tax2_ID_IsNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax2_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax2_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on Tax3_ID after the numeric and non-zero checks. For example, "2.0" becomes
    ''' Decimal 2.0.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax3_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The string value is kept as given; for example, "1" is stored as "1", not as Decimal 1.
    ''' </summary>
    Public Sub SetWhere_Tax3_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax3_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    Public Sub SetWhere_Tax3_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Tax3_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax3_ID_IsNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax3_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax3_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on Tax4_ID with the same guard. A zero value such as "0" adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax4_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax4_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax4_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criterion on Tax4_ID from the given strings; an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax4_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Tax4_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax4_ID_IsNull()
        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax4_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax4_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on Tax5_ID. A value that passes the guard but exceeds Decimal's range raises an
    ''' exception in CDec.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax5_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax5_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax5_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list raises an exception on Count, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax5_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Tax5_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax5_ID_IsNull()
        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax5_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax5_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on Tax6_ID; it follows the same pattern as the other Tax ID setters.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Tax6_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Tax6_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Tax6_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The entries are not checked for being numeric, even though the column uses the "Decimal"
    ''' type name elsewhere.
    ''' </summary>
    Public Sub SetWhere_Tax6_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Tax6_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Tax6_ID_IsNull()
        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Tax6_ID_IsNotNull()
        m_DataQuery.AddCriteria("Tax6_ID", String.Empty, _
                 "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Filters Sub_Category_ID by one non-zero number. For example, "12" adds Sub_Category_ID = 12,
    ''' while "0" and "abc" add nothing.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) AndAlso
                CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), _
                        "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts "0", unlike the Equals setter. The value is passed as the original string with the
    ''' "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing AndAlso
            Not String.IsNullOrEmpty(value.Trim) AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Sub_Category_ID", value, _
                        "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Only column, operator and StaticInValues are set on the object from NewQueryCriteria; an
    ''' empty list creates no object at all.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim inCriteria As GalriVik.DataQueryCriteria
            inCriteria = Me.DataQuery.NewQueryCriteria

            inCriteria.colname = "Sub_Category_ID"
            inCriteria.op = GalriVik.DataqueryOps.InQuery
            inCriteria.StaticInValues = values
        End If
    End Sub

End Class
