Partial Public Class V_Price_ChangeQueryHelper
    Inherits GalriVik.BaseQueryHelper


    ''' <summary>
    ''' SetWhere_Style_TX - Search on the Style_TX field in the V_Price_Change table/view.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    ''' <param name="QueryOption">
    ''' The type of search to be performed, according to the following options:
    ''' <list type="table">
    ''' <listheader>
    ''' <term>Search Option</term>
    ''' <description>Description</description>
    ''' </listheader>
    '''   <item>
    '''     <term>C</term>
    '''     <description>The searched for value may occur anywhere in the stored value (Contains)</description>
    '''   </item>
    '''   <item>
    '''     <term>E</term>
    '''     <description>The searched for value must exactly match the stored value (Equals)</description>
    '''   </item>
    '''   <item>
    '''     <term>SW</term>
    '''     <description>The stored value begins with the searched for value (Starts With)</description>
    '''   </item>
    '''   <item>
    '''     <term>EW</term>
    '''     <description>The stored value must end with the searched for value (Ends With)</description>
    '''   </item>
    '''   <item>
    '''     <term>ENC</term>
    '''     <description>Perform the search regardless of case (Equals, No Case)</description>
    '''   </item>
    ''' </list>
    ''' </param>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        ' A Nothing, empty or whitespace-only value adds no criterion, so a blank search box
        ' leaves Style_TX unfiltered. The value itself is passed on untrimmed, so " AB" keeps its
        ' leading space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' VB's = operator treats a Nothing string as empty, so a Nothing QueryOption is
            ' handled like String.Empty. Any other text, including lower-case "c" or "sw", matches
            ' no branch and adds no criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch. It differs from the "E" call above only by the
                ' final True argument, which the summary describes as matching regardless of case.
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The values list must not be Nothing, because reading Count on Nothing throws a
    ''' NullReferenceException. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            ' The criterion comes from the base class DataQuery rather than from an AddCriteria
            ' call, because the list is carried in StaticInValues and not in the single-value
            ' argument.
            Dim NewQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            NewQC.colname = "Style_TX"
            NewQC.op = GalriVik.DataqueryOps.InQuery
            NewQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' This takes no input and has no guard, so every call adds a null test on Style_TX whatever
    ''' other Style_TX criteria exist.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Like the IsNull form, this adds its criterion on every call. The String.Empty argument is
    ''' passed only to fill the value slot.
    ''' </summary>
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_Size_TX_Equals - Search on the Size_TX field for values which are exactly equal to the 
    ''' specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        ' An exact match passes no trailing True argument, unlike the partial matches below. A
        ' blank or Nothing value adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Size_TX_Contains - Search on the Size_TX field for values which contain 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        ' A blank or Nothing value is skipped. Any other value is matched anywhere in Size_TX with
        ' the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Size_TX_StartsWith - Search on the Size_TX field for values which start with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        ' The same blank guard applies. The prefix match passes the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Size_TX_EndsWith - Search on the Size_TX field for values Which end with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        ' The same blank guard applies. The suffix match passes the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This is the same call that SetWhere_Size_TX makes for "ENC": Equals with the trailing True
    ''' argument. A blank value adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' This follows the same option rules as SetWhere_Style_TX. Empty or Nothing means "E", and an
    ''' unknown option adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches here, because an empty option is caught by the "E" branch
                ' first.
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws when Count is read. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim NewQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            NewQC.colname = "Size_TX"
            NewQC.op = GalriVik.DataqueryOps.InQuery
            NewQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' There is no guard, so each call adds a null test on Size_TX.
    ''' </summary>
    Public Sub SetWhere_Size_TX_IsNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_Color_ID - Search on the Color_ID field in the V_Price_Change table/view.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Color_ID_Equals(ByVal value As String)
        ' A zero or non-numeric ID adds no criterion, so "0", "0.00" and "abc" all leave Color_ID
        ' unfiltered. "12" becomes Decimal 12. A value that IsNumeric accepts but that is beyond
        ' the Decimal range, such as "1E+40", passes the CDbl test and then throws an
        ' OverflowException in CType.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' The value is converted to Decimal before it is passed, so "012" and "12" produce
                ' the same criterion value.
                m_DataQuery.AddCriteria("Color_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals form, zero is accepted, so "0" asks for Color_ID greater than 0. The value
    ''' is passed as the original string with the "Decimal" type name, not converted here.
    ''' </summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list entries are strings, and nothing here checks that they are numeric. A Nothing list
    ''' throws when Count is read, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim NewQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            NewQC.colname = "Color_ID"
            NewQC.op = GalriVik.DataqueryOps.InQuery
            NewQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The column is tagged "Decimal", matching the other Color_ID calls. Each call adds a null
    ''' test.
    ''' </summary>
    Public Sub SetWhere_Color_ID_IsNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Color_ID_IsNotNull()
        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_Mfg_ID - Search on the Mfg_ID field in the V_Price_Change table/view.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        ' As with Color_ID, zero or non-numeric input is ignored. "7" becomes Decimal 7, and an
        ' out-of-range number that IsNumeric accepts throws an OverflowException in CType.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Mfg_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is allowed here, so "0" gives Mfg_ID greater than 0. The string is passed without
    ''' conversion.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws when Count is read. An empty list adds nothing, and the entries are
    ''' not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim NewQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            NewQC.colname = "Mfg_ID"
            NewQC.op = GalriVik.DataqueryOps.InQuery
            NewQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' There is no guard, so each call adds a null test on Mfg_ID.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_IsNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_Ref_Item_CD_Equals - Search on the Ref_Item_CD field for values which are exactly equal to the 
    ''' specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        ' Blank input is skipped. Any other value is an exact match with no trailing True
        ' argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Ref_Item_CD_Contains - Search on the Ref_Item_CD field for values which contain 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input is skipped. This is a substring match with the trailing True argument.
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Ref_Item_CD_StartsWith - Search on the Ref_Item_CD field for values which start with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input is skipped. This is a prefix match with the trailing True argument.
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Ref_Item_CD_EndsWith - Search on the Ref_Item_CD field for values Which end with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Blank input is skipped. This is a suffix match with the trailing True argument.
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This matches the "ENC" branch of SetWhere_Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The option rules are the same as for Style_TX. A Nothing or empty option gives "E", and
    ''' unrecognised text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The values must be a non-Nothing list. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim NewQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            NewQC.colname = "Ref_Item_CD"
            NewQC.op = GalriVik.DataqueryOps.InQuery
            NewQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a null test on Ref_Item_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_Image_Url_TX_Equals - Search on the Image_Url_TX field for values which are exactly equal to the 
    ''' specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        ' Blank input is skipped. An exact match on Image_Url_TX passes the text as given, without
        ' trimming.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Image_Url_TX_Contains - Search on the Image_Url_TX field for values which contain 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        ' Blank input is skipped. This is a substring match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Image_Url_TX_StartsWith - Search on the Image_Url_TX field for values which start with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        ' Blank input is skipped. This is a prefix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Image_Url_TX_EndsWith - Search on the Image_Url_TX field for values Which end with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)
        ' Blank input is skipped. This is a suffix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This is the same call as the "ENC" branch below.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' An empty or Nothing option gives an exact match. Options not listed in the Style_TX summary
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws when Count is read. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim NewQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            NewQC.colname = "Image_Url_TX"
            NewQC.op = GalriVik.DataqueryOps.InQuery
            NewQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a null test on Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_Tax_YN_Equals - Search on the Tax_YN field for values which are exactly equal to the 
    ''' specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        ' Tax_YN is searched as text. An exact match uses whatever the caller passes, untrimmed,
        ' with no trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Tax_YN_Contains - Search on the Tax_YN field for values which contain 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        ' Blank input is skipped. The substring form still applies to this flag column.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Tax_YN_StartsWith - Search on the Tax_YN field for values which start with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        ' Blank input is skipped. This is a prefix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Tax_YN_EndsWith - Search on the Tax_YN field for values Which end with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        ' Blank input is skipped. This is a suffix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This matches the "ENC" branch of SetWhere_Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same option rules apply as for Style_TX. An empty or Nothing option gives "E".
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws when Count is read. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim NewQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            NewQC.colname = "Tax_YN"
            NewQC.op = GalriVik.DataqueryOps.InQuery
            NewQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a null test on Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_Fract_YN_Equals - Search on the Fract_YN field for values which are exactly equal to the 
    ''' specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        ' Blank input is skipped. This is an exact match with no trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Fract_YN_Contains - Search on the Fract_YN field for values which contain 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        ' Blank input is skipped. This is a substring match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Fract_YN_StartsWith - Search on the Fract_YN field for values which start with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        ' Blank input is skipped. This is a prefix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Fract_YN_EndsWith - Search on the Fract_YN field for values Which end with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)
        ' Blank input is skipped. This is a suffix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This matches the "ENC" branch of SetWhere_Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same option rules apply as for Style_TX. Unrecognised options add nothing.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws when Count is read. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim NewQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            NewQC.colname = "Fract_YN"
            NewQC.op = GalriVik.DataqueryOps.InQuery
            NewQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a null test on Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_Prompt_For_Price_YN_Equals - Search on the Prompt_For_Price_YN field for values which are exactly equal to the 
    ''' specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        ' Blank input is skipped. This is an exact match with no trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Prompt_For_Price_YN_Contains - Search on the Prompt_For_Price_YN field for values which contain 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        ' Blank input is skipped. This is a substring match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Prompt_For_Price_YN_StartsWith - Search on the Prompt_For_Price_YN field for values which start with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        ' Blank input is skipped. This is a prefix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_Prompt_For_Price_YN_EndsWith - Search on the Prompt_For_Price_YN field for values Which end with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)
        ' Blank input is skipped. This is a suffix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This matches the "ENC" branch of SetWhere_Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same option rules apply as for Style_TX. An empty or Nothing option gives "E".
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws when Count is read. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        If values.Count > 0 Then
            Dim NewQC As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria()
            NewQC.colname = "Prompt_For_Price_YN"
            NewQC.op = GalriVik.DataqueryOps.InQuery
            NewQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Each call adds a null test on Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' SetWhere_POS_Discountable_YN_Equals - Search on the POS_Discountable_YN field for values which are exactly equal to the 
    ''' specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        ' Blank input is skipped. This is an exact match with no trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_POS_Discountable_YN_Contains - Search on the POS_Discountable_YN field for values which contain 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        ' Blank input is skipped. This is a substring match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_POS_Discountable_YN_StartsWith - Search on the POS_Discountable_YN field for values which start with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        ' Blank input is skipped. This is a prefix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' SetWhere_POS_Discountable_YN_EndsWith - Search on the POS_Discountable_YN field for values Which end with 
    ''' the specified search string.  
    ''' </summary>
    ''' <param name="value">Search Criteria</param>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)
        ' Blank input is skipped. This is a suffix match with the trailing True argument.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' This is an exact match with the trailing True argument, the same call the "ENC" option makes
    ''' for the other columns.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

End Class
