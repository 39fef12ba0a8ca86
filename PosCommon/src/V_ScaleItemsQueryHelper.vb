Imports GalriVik
Imports System.Collections.Generic
Partial Public Class V_ScaleItemsQueryHelper
    Inherits BaseQueryHelper
#Region " Query Helper "

#Region " Set Where Methods "

#Region " Item ID "



    ''' <summary>
    ''' Set the where clause to filter entities Item_ID equal to the given value
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        ' Nothing or whitespace-only input adds no criterion, so an empty search box leaves
        ' Item_ID unfiltered. The OrElse short-circuit keeps value.Trim from running on Nothing.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Non-numeric text such as "abc" is dropped silently instead of raising an error.
        If Not IsNumeric(value) Then Return
        ' Any value equal to zero, such as "0", "0.00" or "-0", counts as no filter, so an Item_ID
        ' of zero cannot be matched through this method.
        If CDbl(value) = 0 Then Return

        ' The value goes in as a Decimal. A numeric string outside the Decimal range, such as a
        ' 32-digit number, passes IsNumeric and CDbl but makes CDec throw OverflowException.
        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Item_ID greater than the given value
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)


        ' Same empty-input rule as the Equals filter: Nothing or whitespace adds no criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Unlike the Equals filter, zero is not skipped here, so "0" adds Item_ID > 0, and
        ' negative values are passed through as well.
        If Not IsNumeric(value) Then Return

        ' The string itself is handed to AddCriteria, not a converted number, tagged with the
        ' "Decimal" type.
        m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Item_ID with the list of values
    '''	(where clause like Item_ID in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check and Nothing throws
        ' NullReferenceException.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Item_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()

        ' A null test has no comparison value, so String.Empty is passed along with the column's
        ' usual Decimal type.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Item_ID.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()

        ' This takes no input, so each call adds the criterion unconditionally.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Name_TX "

    ''' <summary>
    ''' Set the where clause to filter entities Name_TX equal to the given value
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)

        ' Whitespace-only input is skipped, but a value that passes is used untrimmed, so " Apple
        ' " is compared with its spaces.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' This Equals call omits the fifth True argument that EqualsNoCase passes; the two methods
        ' differ only in that flag.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Name_TX containing the given value
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' Contains, StartsWith and EndsWith all pass True as the fifth argument, the same flag
        ' EqualsNoCase uses.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Name_TX starting with the given value
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Name_TX ending with the given value
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Name_TX (Ignore case) equal to the given value
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' The only difference from SetWhere_Name_TX_Equals is the True argument.
        m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Set the where clause to filter entities Name_TX (Ignore case) 
    ''' based on QueryOption--> Contains, Equals, StartsWith, EndsWith.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)

        ' Empty input wins over QueryOption: nothing is added whatever option is given.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Codes are matched as whole strings: "C" Contains, "E" Equals, "SW" StartsWith, "EW"
        ' EndsWith, "ENC" Equals with True. Any other code adds no criterion and raises no error.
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
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Name_TX with the list of values
    '''	(where clause like Name_TX in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Name_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()

        ' String.Empty fills the value argument because a null test compares against nothing.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Desc_TX "

    ''' <summary>
    ''' Set the where clause to filter entities Desc_TX equal to the given value
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Equals(ByVal value As String)

        ' Nothing or whitespace adds no Desc_TX criterion. Other input is kept untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' No True argument here, unlike SetWhere_Desc_TX_EqualsNoCase.
        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Desc_TX containing the given value
    ''' </summary>
    Public Sub SetWhere_Desc_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' Contains, StartsWith and EndsWith pass True, as EqualsNoCase does.
        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Desc_TX starting with the given value
    ''' </summary>
    Public Sub SetWhere_Desc_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Desc_TX ending with the given value
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Desc_TX (Ignore case) equal to the given value
    ''' </summary>
    Public Sub SetWhere_Desc_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Set the where clause to filter entities Desc_TX (Ignore case) 
    ''' based on QueryOption--> Contains, Equals, StartsWith, EndsWith.
    ''' </summary>
    Public Sub SetWhere_Desc_TX(ByVal value As String, ByVal QueryOption As String)

        ' Empty input adds nothing, whatever QueryOption is.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Same codes as SetWhere_Name_TX: "C", "E", "SW", "EW", "ENC". Unknown codes add no
        ' criterion.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Desc_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Desc_TX with the list of values
    '''	(where clause like Desc_TX in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Desc_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Desc_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNull()

        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Desc_TX.
    ''' </summary>
    Public Sub SetWhere_Desc_TX_IsNotNull()

        m_DataQuery.AddCriteria("Desc_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Category ID "



    ''' <summary>
    ''' Set the where clause to filter entities Category_ID equal to the given value
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)

        ' Nothing or whitespace adds no Category_ID criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Non-numeric text is dropped silently.
        If Not IsNumeric(value) Then Return
        ' Zero in any spelling ("0", "0.0") means no filter, so Category_ID zero cannot be matched
        ' here.
        If CDbl(value) = 0 Then Return

        ' CDec throws OverflowException for numeric strings beyond the Decimal range, even though
        ' IsNumeric and CDbl accept them.
        m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Category_ID greater than the given value
    ''' </summary>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Zero is not skipped in this filter, so "0" adds Category_ID > 0.
        If Not IsNumeric(value) Then Return

        ' The raw string is passed with the "Decimal" type rather than a converted number.
        m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Category_ID with the list of values
    '''	(where clause like Category_ID in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Category_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNull()

        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Category_ID.
    ''' </summary>
    Public Sub SetWhere_Category_ID_IsNotNull()

        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Sub Category ID "



    ''' <summary>
    ''' Set the where clause to filter entities Sub_Category_ID equal to the given value
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_Equals(ByVal value As String)

        ' Nothing or whitespace adds no Sub_Category_ID criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then Return
        ' Zero counts as no filter, so a Sub_Category_ID of zero cannot be matched here.
        If CDbl(value) = 0 Then Return

        ' CDec overflows on numeric strings beyond the Decimal range.
        m_DataQuery.AddCriteria("Sub_Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Sub_Category_ID greater than the given value
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_GreaterThan(ByVal value As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Zero is allowed here, so "0" adds Sub_Category_ID > 0.
        If Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Sub_Category_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Sub_Category_ID with the list of values
    '''	(where clause like Sub_Category_ID in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Sub_Category_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Sub_Category_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNull()

        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Sub_Category_ID.
    ''' </summary>
    Public Sub SetWhere_Sub_Category_ID_IsNotNull()

        m_DataQuery.AddCriteria("Sub_Category_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Style_TX "

    ''' <summary>
    ''' Set the where clause to filter entities Style_TX equal to the given value
    ''' </summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)

        ' Nothing or whitespace adds no Style_TX criterion. Other input is kept untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' No True argument, unlike SetWhere_Style_TX_EqualsNoCase.
        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Style_TX containing the given value
    ''' </summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Style_TX starting with the given value
    ''' </summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Style_TX ending with the given value
    ''' </summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Style_TX (Ignore case) equal to the given value
    ''' </summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Set the where clause to filter entities Style_TX (Ignore case) 
    ''' based on QueryOption--> Contains, Equals, StartsWith, EndsWith.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Same codes as SetWhere_Name_TX. An empty or Nothing option gives Equals without True,
        ' and unknown codes add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Style_TX with the list of values
    '''	(where clause like Style_TX in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Style_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()

        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Style_TX.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNotNull()

        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Size_TX "

    ''' <summary>
    ''' Set the where clause to filter entities Size_TX equal to the given value
    ''' </summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)

        ' Nothing or whitespace adds no Size_TX criterion. Other input is kept untrimmed.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' No True argument, unlike SetWhere_Size_TX_EqualsNoCase.
        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Size_TX containing the given value
    ''' </summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Size_TX starting with the given value
    ''' </summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Size_TX ending with the given value
    ''' </summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Size_TX (Ignore case) equal to the given value
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Set the where clause to filter entities Size_TX (Ignore case) 
    ''' based on QueryOption--> Contains, Equals, StartsWith, EndsWith.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Same codes as SetWhere_Name_TX. An empty or Nothing option gives Equals without True,
        ' and unknown codes add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Size_TX with the list of values
    '''	(where clause like Size_TX in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Size_TX"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()

        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNotNull()

        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Ref Unit CD "



    ''' <summary>
    ''' Set the where clause to filter entities Ref_Unit_CD equal to the given value
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)

        ' Nothing or whitespace adds no Ref_Unit_CD criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Although the name ends in CD, this column is filtered as a Decimal, so non-numeric codes
        ' are dropped silently.
        If Not IsNumeric(value) Then Return
        ' Zero counts as no filter for Ref_Unit_CD.
        If CDbl(value) = 0 Then Return

        ' CDec overflows on numeric strings beyond the Decimal range.
        m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Ref_Unit_CD greater than the given value
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Zero is allowed here, so "0" adds Ref_Unit_CD > 0.
        If Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Ref_Unit_CD with the list of values
    '''	(where clause like Ref_Unit_CD in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Ref_Unit_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Ref_Unit_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Ref_Unit_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Color ID "



    ''' <summary>
    ''' Set the where clause to filter entities Color_ID equal to the given value
    ''' </summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)

        ' Nothing or whitespace adds no Color_ID criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then Return
        ' Zero counts as no filter, so a Color_ID of zero cannot be matched here.
        If CDbl(value) = 0 Then Return

        ' CDec overflows on numeric strings beyond the Decimal range.
        m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Color_ID greater than the given value
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Zero is allowed here, so "0" adds Color_ID > 0.
        If Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Color_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Color_ID with the list of values
    '''	(where clause like Color_ID in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Color_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()

        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Color_ID.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNotNull()

        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Mfg ID "



    ''' <summary>
    ''' Set the where clause to filter entities Mfg_ID equal to the given value
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)

        ' Nothing or whitespace adds no Mfg_ID criterion.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If Not IsNumeric(value) Then Return
        ' Zero counts as no filter, so a Mfg_ID of zero cannot be matched here.
        If CDbl(value) = 0 Then Return

        ' CDec overflows on numeric strings beyond the Decimal range.
        m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Mfg_ID greater than the given value
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)


        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' Zero is allowed here, so "0" adds Mfg_ID > 0.
        If Not IsNumeric(value) Then Return

        m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Mfg_ID with the list of values
    '''	(where clause like Mfg_ID in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Mfg_ID"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()

        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()

        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Ref Item CD "

    ''' <summary>
    ''' Set the where clause to filter entities Ref_Item_CD equal to the given value
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)

        ' Unlike Ref_Unit_CD, Ref_Item_CD is filtered as a String, so leading zeros and letters
        ' are kept as typed. Whitespace-only input is skipped.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' No True argument, unlike SetWhere_Ref_Item_CD_EqualsNoCase.
        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Ref_Item_CD containing the given value
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Ref_Item_CD starting with the given value
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Ref_Item_CD ending with the given value
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Ref_Item_CD (Ignore case) equal to the given value
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
    End Sub


    ''' <summary>
    ''' Set the where clause to filter entities Ref_Item_CD (Ignore case) 
    ''' based on QueryOption--> Contains, Equals, StartsWith, EndsWith.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If

        ' Same codes as SetWhere_Name_TX. An empty or Nothing option gives Equals without True,
        ' and unknown codes add nothing.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.StartsWith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Ref_Item_CD with the list of values
    '''	(where clause like Ref_Item_CD in ())
    ''' </summary>
    ''' <remarks>If the values list has no items, no where clause is created.</remarks>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing; Count is read without a check.
        If values.Count > 0 Then
            Dim crit As DataQueryCriteria = DataQuery.NewQueryCriteria
            crit.colname = "Ref_Item_CD"
            crit.op = DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that have a null value for 
    ''' Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Set the where criteria to only select those entities that do not have a null value for 
    ''' Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", DataqueryOps.IsNotNull)

    End Sub

#End Region

#Region " Image_Url_TX "

    ''' <summary>
    ''' Set the where clause to filter entities Image_Url_TX equal to the given value
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)

        ' Nothing or whitespace adds no Image_Url_TX criterion. Other input is kept untrimmed, so
        ' a link with surrounding spaces is compared as given.
        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' No True argument, unlike SetWhere_Image_Url_TX_EqualsNoCase.
        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Image_Url_TX containing the given value
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        ' Contains, StartsWith and EndsWith pass True, as EqualsNoCase does.
        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.Contains, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Image_Url_TX starting with the given value
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.StartsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Image_Url_TX ending with the given value
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps.EndsWith, True)
    End Sub

    ''' <summary>
    ''' Set the where clause to filter entities Image_Url_TX (Ignore case) equal to the given value
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)

        If value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) Then
            Return
        End If


        m_DataQuery.AddCriteria("Image_Url_TX", value, "String", DataqueryOps._Equals, True)
    End Sub


#End Region

#End Region

#End Region

End Class
