' Builds filter criteria for several text columns and passes them into the query object inherited
' from GalriVik.BaseQueryHelper. No method returns a value; each one only adds or configures
' criteria on that shared, inherited query. The methods that take one value skip the filter when
' the value is Nothing, empty or only whitespace, so a caller can forward every search field
' without checking it first. The two-argument variants turn a short QueryOption code into a
' GalriVik.DataqueryOps operator, and the other value methods each hard-wire one operator. The
' _IN_List methods fill in an object from DataQuery.NewQueryCriteria instead of calling
' AddCriteria, and the IsNull/IsNotNull methods take no input.
Partial Public Class V_ItemPriceCheckQueryHelper
    Inherits GalriVik.BaseQueryHelper
#Region "Vendor_Name_TX"
    ''' <summary>
    ''' Tests QueryOption against the codes in order and adds at most one criterion. A code that
    ''' matches no branch, such as "X", falls through every test and adds nothing, with no error.
    ''' The value is checked after trimming but passed on untrimmed, so " abc " keeps its spaces in
    ''' the criterion.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value As String, ByVal QueryOption As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith, EndsWith and the "ENC" exact match all pass True as the fifth
            ' argument. Only the "E" exact match leaves it out, and that is the only difference
            ' between the "E" and "ENC" branches.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list must not be Nothing, because values.Count is read without a check and would throw
    ''' NullReferenceException. An empty list returns at once, so it adds no restriction on this
    ''' column.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            ' Unlike the other filters in this class, this one does not go through
            ' m_DataQuery.AddCriteria. It gets its criterion object from
            ' Me.DataQuery.NewQueryCriteria and sets it up in place with the three assignments
            ' below.
            Dim crit As GalriVik.DataQueryCriteria =
                Me.DataQuery.NewQueryCriteria
            crit.colname = "Vendor_Name_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            ' The list entries are not trimmed or screened for blanks the way single values are. A
            ' list holding " " is used as it stands.
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no value and has no guard, so every call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Works like the IsNull method above; only the operator passed to AddCriteria differs.
    ''' </summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Ref_Item_CD"
    ''' <summary>
    ''' Same call as the "E" branch of SetWhere_Ref_Item_CD, without the trailing True argument. For
    ''' example, "   " trims to "" and is dropped, while "A1 " passes the guard and is sent with its
    ''' trailing space.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Same call as the "C" branch of SetWhere_Ref_Item_CD, including the trailing True.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "SW" branch of SetWhere_Ref_Item_CD. A Nothing or blank value adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "EW" branch of SetWhere_Ref_Item_CD, with True as the fifth argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Ref_Item_CD_Equals only by the trailing True, which makes it the fixed
    ''' form of the "ENC" branch.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace: value "A1" with QueryOption "SW" fails the "C" test and the "E"/empty test, then
    ''' matches "SW" and adds StartsWith with True. The blank-value guard runs first, so a blank
    ''' value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)

        'ignore if value is empty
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
    ''' For a list {"A1", "B2"}, one InQuery criterion on Ref_Item_CD is set up with those two
    ''' entries. An empty list returns without touching DataQuery, and a Nothing list throws on
    ''' Count.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim crit As GalriVik.DataQueryCriteria =
                Me.DataQuery.NewQueryCriteria
            crit.colname = "Ref_Item_CD"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Has no guard and takes no input, so each call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_Ref_Item_CD_IsNull, with the IsNotNull operator.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Image_Url_TX"
    ''' <summary>
    ''' Exact match on Image_Url_TX without the trailing True. The value is forwarded untrimmed once
    ''' it passes the blank check.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Equals(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the trailing True, the same as the "C" branch of SetWhere_Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_Contains(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "SW" branch of SetWhere_Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_StartsWith(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "EW" branch of SetWhere_Image_Url_TX.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EndsWith(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Image_Url_TX_Equals apart from the trailing True, matching the "ENC"
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_EqualsNoCase(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Url_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace: value "png" with QueryOption "EW" fails "C", "E"/empty and "SW", then adds EndsWith
    ''' on Image_Url_TX with True. With QueryOption "" the same value takes the exact-match branch
    ''' instead.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX(ByVal value As String, ByVal QueryOption As String)

        'ignore if value is empty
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
    ''' Builds an InQuery criterion from the given list through DataQuery.NewQueryCriteria rather
    ''' than AddCriteria. An empty list adds nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim crit As GalriVik.DataQueryCriteria =
                Me.DataQuery.NewQueryCriteria
            crit.colname = "Image_Url_TX"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No value and no guard, so every call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_Image_Url_TX_IsNull.
    ''' </summary>
    Public Sub SetWhere_Image_Url_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Url_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Tax_YN"
    ''' <summary>
    ''' Nothing limits the value to a single character: "YES" passes the guard and is sent unchanged
    ''' as an exact match.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with the trailing True. As everywhere in this class, a whitespace-only value is
    ''' dropped rather than searched for.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "SW" branch of SetWhere_Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "EW" branch of SetWhere_Tax_YN.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match with the trailing True, the fixed form of the "ENC" branch below.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Tax_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace: value "Y" with QueryOption "" fails "C", then matches the String.Empty test and adds
    ''' _Equals without the trailing True. With "ENC" the same value would get _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)

        'ignore if value is empty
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
    ''' For {"Y", "N"}, the criterion is set to InQuery on Tax_YN with both entries. The entries are
    ''' not checked, so a blank entry stays in the list.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim crit As GalriVik.DataQueryCriteria =
                Me.DataQuery.NewQueryCriteria
            crit.colname = "Tax_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unguarded; each call reaches AddCriteria with the IsNull operator.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_Tax_YN_IsNull.
    ''' </summary>
    Public Sub SetWhere_Tax_YN_IsNotNull()
        m_DataQuery.AddCriteria("Tax_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Fract_YN"
    ''' <summary>
    ''' Exact match on Fract_YN without the trailing True. Null and whitespace-only values are
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Equals(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Same call as the "C" branch of SetWhere_Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_Contains(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "SW" branch of SetWhere_Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_StartsWith(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "EW" branch of SetWhere_Fract_YN.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EndsWith(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from SetWhere_Fract_YN_Equals only by the trailing True.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_EqualsNoCase(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fract_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace: value "N" with QueryOption Nothing fails "C". Then Nothing = String.Empty is True
    ''' under Visual Basic string comparison, so an exact match without True is added.
    ''' </summary>
    Public Sub SetWhere_Fract_YN(ByVal value As String, ByVal QueryOption As String)

        'ignore if value is empty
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
    ''' Same list rules as the other _IN_List methods: Nothing throws, empty adds nothing, and
    ''' otherwise one InQuery criterion on Fract_YN is set up.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim crit As GalriVik.DataQueryCriteria =
                Me.DataQuery.NewQueryCriteria
            crit.colname = "Fract_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No guard; always reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_Fract_YN_IsNull.
    ''' </summary>
    Public Sub SetWhere_Fract_YN_IsNotNull()
        m_DataQuery.AddCriteria("Fract_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Prompt_For_Price_YN"
    ''' <summary>
    ''' Exact match on Prompt_For_Price_YN without the trailing True, once the blank check passes.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Equals(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Same call as the "C" branch of SetWhere_Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_Contains(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "SW" branch of SetWhere_Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_StartsWith(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "EW" branch of SetWhere_Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EndsWith(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Adds the trailing True that SetWhere_Prompt_For_Price_YN_Equals omits.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_EqualsNoCase(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Prompt_For_Price_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace: value "Y" with "ENC" fails "C", "E"/empty, "SW" and "EW" in turn. It then matches the
    ''' last test and adds _Equals with True.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN(ByVal value As String, ByVal QueryOption As String)

        'ignore if value is empty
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
    ''' Sets up an InQuery criterion from NewQueryCriteria. An empty list leaves this column
    ''' unfiltered, and a Nothing list throws.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim crit As GalriVik.DataQueryCriteria =
                Me.DataQuery.NewQueryCriteria
            crit.colname = "Prompt_For_Price_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unguarded IsNull criterion on Prompt_For_Price_YN.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_Prompt_For_Price_YN_IsNull.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Price_YN_IsNotNull()
        m_DataQuery.AddCriteria("Prompt_For_Price_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "POS_Discountable_YN"
    ''' <summary>
    ''' Exact match on POS_Discountable_YN without the trailing True. Blank input adds nothing.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Equals(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Same call as the "C" branch of SetWhere_POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_Contains(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "SW" branch of SetWhere_POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_StartsWith(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "EW" branch of SetWhere_POS_Discountable_YN.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EndsWith(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The fixed form of the "ENC" branch, with the trailing True.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_EqualsNoCase(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Trace: value "Y" with QueryOption "EQ" matches none of "C", "E", "", "SW", "EW" or "ENC".
    ''' The method returns without adding any criterion.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN(ByVal value As String, ByVal QueryOption As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("POS_Discountable_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up an InQuery criterion on POS_Discountable_YN from the list as given. An empty list
    ''' adds nothing, and a Nothing list throws on Count.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim crit As GalriVik.DataQueryCriteria =
                Me.DataQuery.NewQueryCriteria
            crit.colname = "POS_Discountable_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No guard; each call reaches AddCriteria.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_POS_Discountable_YN_IsNull.
    ''' </summary>
    Public Sub SetWhere_POS_Discountable_YN_IsNotNull()
        m_DataQuery.AddCriteria("POS_Discountable_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Variable_Weight_YN"
    ''' <summary>
    ''' Exact match on Variable_Weight_YN without the trailing True. Null and whitespace-only values
    ''' are ignored.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Equals(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Same call as the "C" branch of SetWhere_Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_Contains(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "SW" branch of SetWhere_Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_StartsWith(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same call as the "EW" branch of SetWhere_Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EndsWith(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same as SetWhere_Variable_Weight_YN_Equals plus the trailing True.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_EqualsNoCase(ByVal value As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same code table as the other columns. "C", "SW", "EW" and "ENC" pass True, "E" or an
    ''' empty/Nothing code does not, and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN(ByVal value As String, ByVal QueryOption As String)

        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Variable_Weight_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up an InQuery criterion from the list; the same Nothing and empty-list rules apply as
    ''' for the other columns.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then

            Dim crit As GalriVik.DataQueryCriteria =
                Me.DataQuery.NewQueryCriteria
            crit.colname = "Variable_Weight_YN"
            crit.op = GalriVik.DataqueryOps.InQuery
            crit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unguarded IsNull criterion on Variable_Weight_YN.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Counterpart of SetWhere_Variable_Weight_YN_IsNull.
    ''' </summary>
    Public Sub SetWhere_Variable_Weight_YN_IsNotNull()
        m_DataQuery.AddCriteria("Variable_Weight_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region
#Region "Food_Stamps_YN"
    ''' <summary>
    ''' Exact match on Food_Stamps_YN without the trailing True. A value such as " " trims to empty
    ''' and is skipped.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Equals(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Food_Stamps_YN with the trailing True. The value is forwarded untrimmed after
    ''' the blank check.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_Contains(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Food_Stamps_YN with the trailing True, guarded by the same blank-value check
    ''' as every other value filter here.
    ''' </summary>
    Public Sub SetWhere_Food_Stamps_YN_StartsWith(ByVal value As String)
        'ignore if value is empty
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Food_Stamps_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

#End Region
End Class
