Option Strict Off
Option Explicit On

Imports System.Collections.Generic
Imports GalriVik

Partial Public Class ItemQueryHelper
    Inherits BaseQueryHelper

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Store_Name_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> Store Information
    ''''' </para>
    ''''' <para>- Column Name: Store_Name_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Store_Name_TX_IsNotNull()
        ' Store_Name_TX has only this IsNotNull setter in this part of the class. It takes no
        ' argument and always adds a criterion.
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Name_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> name overwrite on label
    ''''' </para>
    ''''' <para>- Column Name: No_Name_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Name_Overwrite_YN_Equals(ByVal value As String)
        ' Nothing, "" and whitespace-only input such as "  " all skip the filter silently. Trim is
        ' used only for this test; the untrimmed value is what gets stored, so " Y" is compared as
        ' " Y".
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' This is the only single-value string operator here that omits the trailing True
            ' argument. That flag is the sole difference between this call and the EqualsNoCase
            ' setter.
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Name_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> name overwrite on label
    ''''' </para>
    ''''' <para>- Column Name: No_Name_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Name_Overwrite_YN_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' The trailing True is passed for Contains, StartsWith, EndsWith and EqualsNoCase
            ' alike. Only plain Equals leaves it off.
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Name_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> name overwrite on label
    ''''' </para>
    ''''' <para>- Column Name: No_Name_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Name_Overwrite_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' A blank value adds nothing. Otherwise the value is stored untrimmed, so leading
            ' spaces become part of the prefix.
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Name_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> name overwrite on label
    ''''' </para>
    ''''' <para>- Column Name: No_Name_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Name_Overwrite_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' Trailing spaces in the value are kept, because only the emptiness test trims.
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Name_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> name overwrite on label
    ''''' </para>
    ''''' <para>- Column Name: No_Name_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Name_Overwrite_YN_EqualsNoCase(ByVal value As String)
        ' Same guard as Equals. The only change in the call below is the extra True argument.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Name_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> name overwrite on label
    ''''' </para>
    ''''' <para>- Column Name: No_Name_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Name_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
        ' The value guard comes first: a blank value adds nothing whatever QueryOption says.
        If Not (value Is Nothing OrElse string.IsNullOrEmpty(value.Trim)) Then
            ' QueryOption picks the operator: "C" Contains, "E" Equals, "SW" StartsWith, "EW"
            ' EndsWith, "ENC" Equals with the extra True flag. The first matching Case wins, and
            ' Visual Basic compares a Nothing string as equal to String.Empty. So a Nothing or
            ' empty QueryOption always lands on the "E" branch.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
                ' Only the exact code "ENC" reaches this branch. The String.Empty listed here is
                ' already claimed by the "E" case above, so an empty option never gets the flagged
                ' Equals.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
                ' Any code not listed above falls through here and adds no criterion and raises no
                ' error. A mistyped option therefore leaves the column unfiltered rather than
                ' failing.
                Case Else
            End Select
        End If
    End Sub
    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Name_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> name overwrite on label
    ''''' </para>
    ''''' <para>- Column Name: No_Name_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Name_Overwrite_YN_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read unguarded. An empty list skips the filter
        ' entirely.
        If values.Count > 0 Then
            ' The criterion comes from MyBase.DataQuery, while the single-value setters add
            ' through m_DataQuery. Its fields are then set in place through the With block.
            Dim mqryCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            With mqryCrit
                .colname = "No_Name_Overwrite_YN"
                .op = DataqueryOps.InQuery
                ' Entries are taken as given. Blank strings, duplicates and untrimmed values are
                ' not filtered out here.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Name_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> name overwrite on label
    ''''' </para>
    ''''' <para>- Column Name: No_Name_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Name_Overwrite_YN_IsNull()
        ' This setter takes no input and always adds a criterion. The empty value passed here is
        ' not checked by the guard used elsewhere.
        m_DataQuery.AddCriteria("No_Name_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Name_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> name overwrite on label
    ''''' </para>
    ''''' <para>- Column Name: No_Name_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Name_Overwrite_YN_IsNotNull()
        ' This always adds a criterion; there is no input to skip on.
        m_DataQuery.AddCriteria("No_Name_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Ingredients_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>ignore display ingredients on label
    ''''' </para>
    ''''' <para>- Column Name: No_Ingredients_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_Equals(ByVal value As String)
        ' Nothing or whitespace-only input adds no criterion. Non-blank input is stored with its
        ' spaces intact.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' Plain Equals without the trailing True flag, unlike the EqualsNoCase setter below.
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Ingredients_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>ignore display ingredients on label
    ''''' </para>
    ''''' <para>- Column Name: No_Ingredients_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' The True flag here matches the one used by the StartsWith, EndsWith and EqualsNoCase
            ' setters.
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Ingredients_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>ignore display ingredients on label
    ''''' </para>
    ''''' <para>- Column Name: No_Ingredients_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Ingredients_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>ignore display ingredients on label
    ''''' </para>
    ''''' <para>- Column Name: No_Ingredients_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Ingredients_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>ignore display ingredients on label
    ''''' </para>
    ''''' <para>- Column Name: No_Ingredients_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_EqualsNoCase(ByVal value As String)
        ' Identical guard to Equals; the call differs only by the trailing True.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Ingredients_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>ignore display ingredients on label
    ''''' </para>
    ''''' <para>- Column Name: No_Ingredients_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value skips the whole Select, so QueryOption is never examined.
        If Not (value Is Nothing OrElse string.IsNullOrEmpty(value.Trim)) Then
            ' Same option codes as the other two-argument setters. A Nothing or empty QueryOption
            ' matches the "E" case first and gives Equals without the True flag. Unlisted codes
            ' add nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps.EndsWith, True)
                ' Reached only by "ENC". The String.Empty here never matches, because the "E" case
                ' above takes it first.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
                Case Else
            End Select
        End If
    End Sub
    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Ingredients_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>ignore display ingredients on label
    ''''' </para>
    ''''' <para>- Column Name: No_Ingredients_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list leaves the column unfiltered.
        If values.Count > 0 Then
            Dim mqryCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            With mqryCrit
                .colname = "No_Ingredients_Overwrite_YN"
                .op = DataqueryOps.InQuery
                ' No per-entry check is made. Whitespace or duplicate entries stay in the IN list
                ' exactly as the caller supplied them.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Ingredients_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>ignore display ingredients on label
    ''''' </para>
    ''''' <para>- Column Name: No_Ingredients_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNull()
        ' Always adds a criterion; there is no input to check.
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for No_Ingredients_Overwrite_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>ignore display ingredients on label
    ''''' </para>
    ''''' <para>- Column Name: No_Ingredients_Overwrite_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_No_Ingredients_Overwrite_YN_IsNotNull()
        m_DataQuery.AddCriteria("No_Ingredients_Overwrite_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Label_Format_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>specifies if template should be built for price
    ''''' </para>
    ''''' <para>- Column Name: Label_Format_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Label_Format_TX_Equals(ByVal value As String)
        ' Blank input is ignored without error, so callers can pass an unset text box straight
        ' through.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' The value is stored untrimmed; only the emptiness test uses Trim.
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Label_Format_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>specifies if template should be built for price
    ''''' </para>
    ''''' <para>- Column Name: Label_Format_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Label_Format_TX_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' The trailing True is shared with the other partial-match setters; plain Equals omits
            ' it.
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Label_Format_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>specifies if template should be built for price
    ''''' </para>
    ''''' <para>- Column Name: Label_Format_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Label_Format_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Label_Format_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>specifies if template should be built for price
    ''''' </para>
    ''''' <para>- Column Name: Label_Format_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Label_Format_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Label_Format_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>specifies if template should be built for price
    ''''' </para>
    ''''' <para>- Column Name: Label_Format_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Label_Format_TX_EqualsNoCase(ByVal value As String)
        ' The only difference from the Equals setter is the True argument.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Label_Format_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>specifies if template should be built for price
    ''''' </para>
    ''''' <para>- Column Name: Label_Format_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Label_Format_TX(ByVal value As String, ByVal QueryOption As String)
        ' An empty value returns before the option code is considered.
        If Not (value Is Nothing OrElse string.IsNullOrEmpty(value.Trim)) Then
            ' Option codes map as in the other two-argument setters. An empty or Nothing
            ' QueryOption becomes plain Equals, since the "E" case is tested before "ENC".
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps.EndsWith, True)
                ' The String.Empty in this case is unreachable; empty input has already matched
                ' the "E" branch.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Label_Format_TX", value, "String", DataqueryOps._Equals, True)
                Case Else
            End Select
        End If
    End Sub
    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Label_Format_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>specifies if template should be built for price
    ''''' </para>
    ''''' <para>- Column Name: Label_Format_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Label_Format_TX_IN_List(ByVal values As List(Of String))
        ' The list must be non-Nothing. Zero entries mean no criterion, not an empty IN.
        If values.Count > 0 Then
            Dim mqryCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            With mqryCrit
                .colname = "Label_Format_TX"
                .op = DataqueryOps.InQuery
                ' Entries are not validated, trimmed or de-duplicated before being assigned.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Label_Format_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>specifies if template should be built for price
    ''''' </para>
    ''''' <para>- Column Name: Label_Format_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Label_Format_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Label_Format_TX.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>specifies if template should be built for price
    ''''' </para>
    ''''' <para>- Column Name: Label_Format_TX</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Label_Format_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Update_Base_Case_Costs_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' </para>
    ''''' <para>- Column Name: Update_Base_Case_Costs_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Equals(ByVal value As String)
        ' Whitespace-only input such as " " adds no criterion, and nothing signals that it was
        ' skipped.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' This is the Equals form without the trailing True flag.
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Update_Base_Case_Costs_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' </para>
    ''''' <para>- Column Name: Update_Base_Case_Costs_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Update_Base_Case_Costs_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' </para>
    ''''' <para>- Column Name: Update_Base_Case_Costs_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Update_Base_Case_Costs_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' </para>
    ''''' <para>- Column Name: Update_Base_Case_Costs_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Update_Base_Case_Costs_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' </para>
    ''''' <para>- Column Name: Update_Base_Case_Costs_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase(ByVal value As String)
        ' Same as the Equals setter apart from the trailing True argument.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Update_Base_Case_Costs_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' </para>
    ''''' <para>- Column Name: Update_Base_Case_Costs_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Update_Base_Case_Costs_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value skips the whole Select, so QueryOption is never examined.
        If Not (value Is Nothing OrElse string.IsNullOrEmpty(value.Trim)) Then
            ' The value guard runs before QueryOption is looked at. A blank value adds nothing
            ' even for a valid code, and a valid value with an unknown code also adds nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps.EndsWith, True)
                ' Only "ENC" gets here; an empty option was already handled by the "E" case.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", value, "String", DataqueryOps._Equals, True)
                Case Else
            End Select
        End If
    End Sub
    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Update_Base_Case_Costs_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' </para>
    ''''' <para>- Column Name: Update_Base_Case_Costs_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IN_List(ByVal values As List(Of String))
        ' values must be a list, even an empty one. Passing Nothing fails at Count before anything
        ' is built.
        If values.Count > 0 Then
            Dim mqryCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            With mqryCrit
                .colname = "Update_Base_Case_Costs_YN"
                .op = DataqueryOps.InQuery
                ' The caller's entries are used unchanged; no blank or duplicate removal happens
                ' here.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Update_Base_Case_Costs_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' </para>
    ''''' <para>- Column Name: Update_Base_Case_Costs_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Update_Base_Case_Costs_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' </para>
    ''''' <para>- Column Name: Update_Base_Case_Costs_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNotNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Auto_Update_Cost_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>update cost of all split items if base costs is being updated.
    ''''' </para>
    ''''' <para>- Column Name: Auto_Update_Cost_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_Equals(ByVal value As String)
        ' Blank or Nothing input adds no filter; other input is kept exactly, including
        ' surrounding spaces.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Auto_Update_Cost_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>update cost of all split items if base costs is being updated.
    ''''' </para>
    ''''' <para>- Column Name: Auto_Update_Cost_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Auto_Update_Cost_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>update cost of all split items if base costs is being updated.
    ''''' </para>
    ''''' <para>- Column Name: Auto_Update_Cost_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Auto_Update_Cost_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>update cost of all split items if base costs is being updated.
    ''''' </para>
    ''''' <para>- Column Name: Auto_Update_Cost_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Auto_Update_Cost_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>update cost of all split items if base costs is being updated.
    ''''' </para>
    ''''' <para>- Column Name: Auto_Update_Cost_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_EqualsNoCase(ByVal value As String)
        ' The extra True is the only change from the Equals setter.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Auto_Update_Cost_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>update cost of all split items if base costs is being updated.
    ''''' </para>
    ''''' <para>- Column Name: Auto_Update_Cost_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value short-circuits before the option is read.
        If Not (value Is Nothing OrElse string.IsNullOrEmpty(value.Trim)) Then
            ' Empty or Nothing QueryOption gives Equals without the True flag, because the "E"
            ' case is the first to list String.Empty.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps.EndsWith, True)
                ' Unreachable for an empty option; only the literal "ENC" selects this branch.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Auto_Update_Cost_YN", value, "String", DataqueryOps._Equals, True)
                Case Else
            End Select
        End If
    End Sub
    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Auto_Update_Cost_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>update cost of all split items if base costs is being updated.
    ''''' </para>
    ''''' <para>- Column Name: Auto_Update_Cost_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing; a Nothing list raises a NullReferenceException on Count.
        If values.Count > 0 Then
            Dim mqryCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            With mqryCrit
                .colname = "Auto_Update_Cost_YN"
                .op = DataqueryOps.InQuery
                ' Entries are assigned without trimming or duplicate checks.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Auto_Update_Cost_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>update cost of all split items if base costs is being updated.
    ''''' </para>
    ''''' <para>- Column Name: Auto_Update_Cost_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Auto_Update_Cost_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>update cost of all split items if base costs is being updated.
    ''''' </para>
    ''''' <para>- Column Name: Auto_Update_Cost_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNotNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Force_Tare_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item weight should be subtracted from PLU weight
    ''''' </para>
    ''''' <para>- Column Name: Force_Tare_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Force_Tare_YN_Equals(ByVal value As String)
        ' Nothing and whitespace-only values are skipped silently.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Force_Tare_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item weight should be subtracted from PLU weight
    ''''' </para>
    ''''' <para>- Column Name: Force_Tare_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Force_Tare_YN_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Force_Tare_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item weight should be subtracted from PLU weight
    ''''' </para>
    ''''' <para>- Column Name: Force_Tare_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Force_Tare_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Force_Tare_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item weight should be subtracted from PLU weight
    ''''' </para>
    ''''' <para>- Column Name: Force_Tare_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Force_Tare_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Force_Tare_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item weight should be subtracted from PLU weight
    ''''' </para>
    ''''' <para>- Column Name: Force_Tare_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(ByVal value As String)
        ' The trailing True distinguishes this from the Equals setter; the guard is identical.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Force_Tare_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item weight should be subtracted from PLU weight
    ''''' </para>
    ''''' <para>- Column Name: Force_Tare_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Force_Tare_YN(ByVal value As String, ByVal QueryOption As String)
        ' An empty value never reaches the Select, so QueryOption has no effect on it.
        If Not (value Is Nothing OrElse string.IsNullOrEmpty(value.Trim)) Then
            ' Option codes C, E, SW, EW and ENC map to the same operators as the dedicated
            ' single-purpose setters. Any other code silently adds no criterion.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps.EndsWith, True)
                ' Only "ENC" reaches here; String.Empty is matched earlier by the "E" case.
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Force_Tare_YN", value, "String", DataqueryOps._Equals, True)
                Case Else
            End Select
        End If
    End Sub
    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Force_Tare_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item weight should be subtracted from PLU weight
    ''''' </para>
    ''''' <para>- Column Name: Force_Tare_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Force_Tare_YN_IN_List(ByVal values As List(Of String))
        ' Count is evaluated first, so Nothing is not accepted. An empty list leaves Force_Tare_YN
        ' unfiltered.
        If values.Count > 0 Then
            Dim mqryCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            With mqryCrit
                .colname = "Force_Tare_YN"
                .op = DataqueryOps.InQuery
                ' The list is taken as supplied, with no validation of individual entries.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Force_Tare_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item weight should be subtracted from PLU weight
    ''''' </para>
    ''''' <para>- Column Name: Force_Tare_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Force_Tare_YN_IsNull()
        ' Adds unconditionally; no argument is taken.
        m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Force_Tare_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item weight should be subtracted from PLU weight
    ''''' </para>
    ''''' <para>- Column Name: Force_Tare_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Force_Tare_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Tare_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Web_Item_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item can be ordered on line.
    ''''' </para>
    ''''' <para>- Column Name: Web_Item_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Web_Item_YN_Equals(ByVal value As String)
        ' Blank input adds nothing. Non-blank input is compared as passed, without trimming.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Web_Item_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item can be ordered on line.
    ''''' </para>
    ''''' <para>- Column Name: Web_Item_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Web_Item_YN_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Web_Item_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item can be ordered on line.
    ''''' </para>
    ''''' <para>- Column Name: Web_Item_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Web_Item_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Web_Item_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item can be ordered on line.
    ''''' </para>
    ''''' <para>- Column Name: Web_Item_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Web_Item_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Web_Item_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item can be ordered on line.
    ''''' </para>
    ''''' <para>- Column Name: Web_Item_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Web_Item_YN_EqualsNoCase(ByVal value As String)
        ' Same guard and column as Equals; only the trailing True differs.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Web_Item_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item can be ordered on line.
    ''''' </para>
    ''''' <para>- Column Name: Web_Item_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Web_Item_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value skips the option lookup entirely.
        If Not (value Is Nothing OrElse string.IsNullOrEmpty(value.Trim)) Then
            ' A Nothing QueryOption compares equal to String.Empty in a Select Case. It therefore
            ' selects the "E" branch, not Case Else.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps.EndsWith, True)
                ' Only the literal "ENC" selects this branch; empty input has already gone to "E".
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Web_Item_YN", value, "String", DataqueryOps._Equals, True)
                Case Else
            End Select
        End If
    End Sub
    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Web_Item_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item can be ordered on line.
    ''''' </para>
    ''''' <para>- Column Name: Web_Item_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Web_Item_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws; an empty list adds no criterion.
        If values.Count > 0 Then
            Dim mqryCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            With mqryCrit
                .colname = "Web_Item_YN"
                .op = DataqueryOps.InQuery
                ' Entries are not trimmed or checked against any allowed set before use.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Web_Item_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item can be ordered on line.
    ''''' </para>
    ''''' <para>- Column Name: Web_Item_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Web_Item_YN_IsNull()
        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Web_Item_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>item can be ordered on line.
    ''''' </para>
    ''''' <para>- Column Name: Web_Item_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Web_Item_YN_IsNotNull()
        m_DataQuery.AddCriteria("Web_Item_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Ref_Web_Category_ID.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>web category of this item
    ''''' </para>
    ''''' <para>- Column Name: Ref_Web_Category_ID</para>
    ''''' <para>- Data Type: decimal</para>
    ''''' </remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_Equals(ByVal value As String)
        ' Four gates must all pass: the value is not Nothing, not blank, IsNumeric accepts it, and
        ' it is not zero. "12" adds Equals 12. "0" and "0.00" add nothing, so a zero category
        ' cannot be searched through this method. "abc" adds nothing. AndAlso short-circuits, so
        ' IsNumeric and CDbl never see Nothing.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CDec before it is stored, so "12.0" and "12" give the
            ' same Decimal 12. A digit string beyond the Decimal range, about 7.9E28, still passes
            ' IsNumeric and CDbl. CDec then throws an OverflowException here.
            m_DataQuery.AddCriteria("Ref_Web_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Ref_Web_Category_ID.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>web category of this item
    ''''' </para>
    ''''' <para>- Column Name: Ref_Web_Category_ID</para>
    ''''' <para>- Data Type: decimal</para>
    ''''' </remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_GreaterThan(ByVal value As String)
        ' Unlike the Equals setter, zero is not rejected: "0" adds a GreaterThan 0 criterion. The
        ' raw string is passed on as given, with only the "Decimal" type name attached; no CDec
        ' happens in this method.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            ' Blank or non-numeric input adds nothing, so a caller cannot tell a skipped filter
            ' from an applied one.
            m_DataQuery.AddCriteria("Ref_Web_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Ref_Web_Category_ID.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>web category of this item
    ''''' </para>
    ''''' <para>- Column Name: Ref_Web_Category_ID</para>
    ''''' <para>- Data Type: decimal</para>
    ''''' </remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_IN_List(ByVal values As List(Of String))
        ' Count is read before any other check, so values must not be Nothing or a
        ' NullReferenceException is raised. An empty list adds no IN criterion at all; it does not
        ' produce a filter that matches nothing.
        If values.Count > 0 Then
            Dim mqryCrit As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            With mqryCrit
                .colname = "Ref_Web_Category_ID"
                .op = DataqueryOps.InQuery
                ' The list entries are strings even though the column is Decimal. Nothing in this
                ' method checks that they are numeric, trims them or removes duplicates.
                .StaticInValues = values
            End With
        End If
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Ref_Web_Category_ID.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>web category of this item
    ''''' </para>
    ''''' <para>- Column Name: Ref_Web_Category_ID</para>
    ''''' <para>- Data Type: decimal</para>
    ''''' </remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_IsNull()
        ' The "Decimal" type name is passed even though no value is compared; the call always adds
        ' a criterion.
        m_DataQuery.AddCriteria("Ref_Web_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Ref_Web_Category_ID.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para>web category of this item
    ''''' </para>
    ''''' <para>- Column Name: Ref_Web_Category_ID</para>
    ''''' <para>- Data Type: decimal</para>
    ''''' </remarks>
    Public Sub SetWhere_Ref_Web_Category_ID_IsNotNull()
        ' Always adds a criterion; there is no input to skip on.
        m_DataQuery.AddCriteria("Ref_Web_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''''' <summary>
    ''''' Adds a "Where" Clause to SINGLE quary for Prompt_For_Description_YN.
    ''''' </summary>
    ''''' <remarks>
    ''''' <para> prompt for description at scale.
    ''''' </para>
    ''''' <para>- Column Name: Prompt_For_Description_YN</para>
    ''''' <para>- Data Type: string</para>
    ''''' </remarks>
    Public Sub SetWhere_Prompt_For_Description_YN_Equals(ByVal value As String)
        ' Prompt_For_Description_YN has only this Equals setter in this part of the class. Blank
        ' input adds nothing.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' This call omits the trailing True flag, like the other plain Equals setters.
            m_DataQuery.AddCriteria("Prompt_For_Description_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

End Class 'ItemQueryHelper
