' Adds filter conditions for one cost-change query, one condition per method call, by handing a
' column name, value, type tag and operator to the m_DataQuery object inherited from
' GalriVik.BaseQueryHelper. Each text column gets the same set of entry points: Equals, Contains,
' StartsWith, EndsWith, EqualsNoCase, a dispatcher keyed by a short option code, an IN-list
' builder, and IsNull/IsNotNull. The numeric columns Dept_ID, Mfg_Type_CD and
' Average_Margin_Cost_NR get Equals, GreaterThan, IN-list and null checks instead, tagged
' "Decimal". Value-taking methods skip blank input, so a caller can pass every form field and only
' filled ones become conditions.
Partial Public Class CostChange2QueryHelper
    Inherits GalriVik.BaseQueryHelper

    ''' <summary>
    ''' Maps a short option code to one of the text operators so a caller can pick the match type at
    ''' run time: "C" gives CONTAINS, "SW" Startswith, "EW" EndsWith, "ENC" _Equals with the extra
    ''' True argument, and "E" or an empty code plain _Equals. For example, ("N", "SW") adds a
    ''' Startswith condition on "N". A code matching none of these, such as "X", adds nothing and
    ''' raises no error. A Nothing or whitespace-only value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' Plain _Equals is the one branch that omits the trailing True argument. Because
                ' Visual Basic's string = treats Nothing as equal to "", a Nothing QueryOption
                ' also lands here.
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' "ENC" gives the same operator as "E" but with True appended, which is the same
                ' call the EqualsNoCase method makes.
                m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Reads values.Count straight away, so the list must not be Nothing. An empty list skips
    ''' everything. Otherwise it asks DataQuery for a new criteria object and sets its column name,
    ''' the InQuery operator and the list of values.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "Update_Base_Case_Costs_YN"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            ' The caller's List object itself is assigned, not a copy, so items the caller adds or
            ' removes afterwards are seen through StaticInValues.
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Has no input and no guard, so each call adds an IsNull condition. String.Empty only fills
    ''' the value slot, since this operator compares with nothing the caller supplies.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of the IsNull method above: same column, placeholder value and "String" tag,
    ''' with only the operator changed to IsNotNull.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNotNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Trims only for the blank test: "  " is treated as no filter, but a non-blank value is passed
    ''' untrimmed, so " Y" is compared with its leading space kept.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Like every substring or prefix/suffix match here, passes True as the last argument. Only the
    ''' plain Equals form omits it.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Same blank-input guard as the other text filters. A value of "N" becomes a Startswith
    ''' condition on this column.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Builds an EndsWith condition. Whitespace inside or around a non-blank value reaches the
    ''' query unchanged.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Auto_Update_Cost_YN_Equals only in the trailing True argument. The
    ''' operator is still _Equals.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same option-code mapping as SetWhere_Update_Base_Case_Costs_YN, applied to
    ''' Auto_Update_Cost_YN. For example ("Y", "E") adds a plain _Equals and ("Y", "C") a CONTAINS
    ''' with True.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN-list builder for Auto_Update_Cost_YN, following the same steps as the
    ''' Update_Base_Case_Costs_YN version: non-empty list required, list stored by reference.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "Auto_Update_Cost_YN"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull condition on Auto_Update_Cost_YN, with String.Empty as the unused
    ''' value.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Auto_Update_Cost_YN_IsNotNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Color filters follow the same pattern as the flag columns above. A null or whitespace-only
    ''' value is ignored, so an empty colour field in a search form adds no condition.
    ''' </summary>
    Public Sub SetWhere_Color_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A value of "ed" adds a CONTAINS condition on Color with True, with no trimming of the value.
    ''' </summary>
    Public Sub SetWhere_Color_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Color with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Color with the True flag.
    ''' </summary>
    Public Sub SetWhere_Color_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Same operator as SetWhere_Color_Equals plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Option-code dispatcher for Color. A caller passing ("Red", "ENC") gets the same condition as
    ''' SetWhere_Color_EqualsNoCase("Red"), and ("Red", "") the same as
    ''' SetWhere_Color_Equals("Red").
    ''' </summary>
    Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Values are not trimmed or checked one by one, so blank strings inside a non-empty list are
    ''' stored as they are.
    ''' </summary>
    Public Sub SetWhere_Color_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "Color"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No guard: calling this twice asks m_DataQuery for two IsNull conditions on Color.
    ''' </summary>
    Public Sub SetWhere_Color_IsNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_IsNotNull()
        m_DataQuery.AddCriteria("Color", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' ItemType filters repeat the text pattern. The column name is a literal in every method, so
    ''' renaming the column means editing each of these calls.
    ''' </summary>
    Public Sub SetWhere_ItemType_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' CONTAINS on ItemType with the True flag; blank input ignored.
    ''' </summary>
    Public Sub SetWhere_ItemType_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Startswith on ItemType with the True flag.
    ''' </summary>
    Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on ItemType with the True flag.
    ''' </summary>
    Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' The True argument is the only difference from SetWhere_ItemType_Equals.
    ''' </summary>
    Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for ItemType. The value guard is checked before the option code, so a blank value
    ''' with any code, even a valid one, adds nothing.
    ''' </summary>
    Public Sub SetWhere_ItemType(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemType", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery criteria object for ItemType from a non-empty list; a Nothing list fails
    ''' on the Count read.
    ''' </summary>
    Public Sub SetWhere_ItemType_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "ItemType"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull on ItemType with the placeholder empty value.
    ''' </summary>
    Public Sub SetWhere_ItemType_IsNull()
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_ItemType_IsNotNull()
        m_DataQuery.AddCriteria("ItemType", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Custom column: exact match without the extra flag, after the blank-input check.
    ''' </summary>
    Public Sub SetWhere_Custom_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' CONTAINS on Custom with True.
    ''' </summary>
    Public Sub SetWhere_Custom_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Startswith on Custom with True.
    ''' </summary>
    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Custom with True.
    ''' </summary>
    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals on Custom with True appended.
    ''' </summary>
    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Custom with the same code table: C, E or empty, SW, EW, ENC.
    ''' </summary>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Custom", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN-list builder for Custom. Count zero leaves everything untouched.
    ''' </summary>
    Public Sub SetWhere_Custom_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "Custom"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Custom. It needs no prior call and takes no value.
    ''' </summary>
    Public Sub SetWhere_Custom_IsNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Custom_IsNotNull()
        m_DataQuery.AddCriteria("Custom", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Unit_Name_TX filters repeat the text pattern. " kg " is passed with its spaces, while "   "
    ''' is skipped.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' CONTAINS on Unit_Name_TX with True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Startswith on Unit_Name_TX with True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on Unit_Name_TX with True.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals on Unit_Name_TX with True appended.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Unit_Name_TX. Only the listed codes add a condition; any other code is a
    ''' silent no-op.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN-list builder for Unit_Name_TX; the caller's list object becomes StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "Unit_Name_TX"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Unit_Name_TX with String.Empty as the value slot.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Numeric equality: the value must be non-blank and pass IsNumeric, and it is then compared
    ''' numerically with 0, so "0" or "0.00" adds no condition. A passing value is converted with
    ''' CDec and sent as a Decimal, so "12" becomes 12D. A non-numeric string like "abc" stops at
    ''' IsNumeric, before the zero test or CDec can run.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Dept_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, zero passes, so "0" yields a GreaterThan-0 condition. The original string is
    ''' passed rather than a CDec result, with the "Decimal" type tag.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The values are kept as strings with no IsNumeric check, even though the other Dept_ID
    ''' methods tag the column "Decimal".
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "Dept_ID"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Dept_ID. The placeholder is still String.Empty but the type tag is "Decimal",
    ''' matching the column's other methods.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same numeric rule as Dept_ID: "5" becomes a Decimal 5 equality, while "0" and non-numeric
    ''' text add nothing.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Mfg_Type_CD", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Accepts zero and negative numbers, for example "-1", and passes the raw string with the
    ''' "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN-list builder for Mfg_Type_CD; the list's string values are stored unconverted.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "Mfg_Type_CD"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Mfg_Type_CD with the "Decimal" type tag.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' UPC_TX is handled as text, so a value such as "0123" keeps its leading zero. The numeric
    ''' columns' CDec and zero test do not apply here.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' CONTAINS on UPC_TX with True, allowing a partial code to match.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Startswith on UPC_TX with True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        End If
    End Sub
    ''' <summary>
    ''' EndsWith on UPC_TX with True.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' _Equals on UPC_TX with True appended.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for UPC_TX using the shared code table. ("012", "SW") adds a Startswith
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN-list builder for UPC_TX; a Nothing list throws on Count, and an empty one does nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "UPC_TX"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull on UPC_TX, unconditional.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IsNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Decimal equality: "12.50" passes IsNumeric, is non-zero and becomes 12.5D via CDec. "0.00"
    ''' compares equal to 0 and is skipped, so this method cannot filter for a zero value.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso value <> 0 Then
            m_DataQuery.AddCriteria("Average_Margin_Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Zero and negative values pass, since there is no zero test. The unconverted string goes to
    ''' AddCriteria with the "Decimal" tag.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Average_Margin_Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' IN-list builder for Average_Margin_Cost_NR. Strings in the list are neither checked with
    ''' IsNumeric nor converted.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim querycriteria As GalriVik.DataQueryCriteria = DataQuery.NewQueryCriteria()
            querycriteria.colname = "Average_Margin_Cost_NR"
            querycriteria.op = GalriVik.DataqueryOps.InQuery
            querycriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull on Average_Margin_Cost_NR with the "Decimal" tag and String.Empty placeholder.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_IsNull()
        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Last of the null checks: the same call as the IsNull method above but with the IsNotNull
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Average_Margin_Cost_NR_IsNotNull()
        m_DataQuery.AddCriteria("Average_Margin_Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

End Class
