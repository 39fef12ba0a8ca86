Imports GalriVik

''' <summary>
''' Builds filter criteria for the head office store batch view. Most SetWhere methods add nothing
''' when the input is Nothing, empty or only whitespace, so a caller can pass raw form fields
''' without checking them first.
''' </summary>
Public Class V_StoreBatchHQQueryHelper
    Inherits BaseQueryHelper



#Region "Where Criteria for columns"


    ''' <summary>
    ''' sets criteria Ref_Batch_Status_CD="OPEN" OR  Ref_Batch_Status_CD="ERROR" 
    ''' </summary>
    Public Sub SetWhere_Ref_Batch_Status_CD_ErrorOrOpen()
        ' The StartParen here and the EndParen on the second criterion wrap both tests in one
        ' group, so this call reads as (status OPEN OR status ERROR) next to whatever other
        ' criteria are added.
        Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
        newQueryCriteria.StartParen = True
        newQueryCriteria.colname = "Ref_Batch_Status_CD"
        newQueryCriteria.op = GalriVik.DataqueryOps._Equals
        newQueryCriteria.value = "OPEN"
        ' OR_ on this criterion joins it to the ERROR test built next, making the two status
        ' values alternatives rather than both required.
        newQueryCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        Dim newQueryCriteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria
        newQueryCriteria2.colname = "Ref_Batch_Status_CD"
        newQueryCriteria2.op = GalriVik.DataqueryOps._Equals
        newQueryCriteria2.value = "ERROR"
        newQueryCriteria2.EndParen = True

    End Sub

    ''' <summary>
    ''' sets criteria (Ref_Batch_Status_CD="OPEN" OR  Ref_Batch_Status_CD="ERROR" ) or (Store_Batch_HQ_ID in list of IncludBatchIds)
    ''' </summary>
    ''' <param name="IncludBatchIds"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Batch_Status_CD_ErrorOrOpenOrRecentlySent(ByVal IncludBatchIds As List(Of String))
        ' This is the same group as the OPEN/ERROR filter with a third alternative. A batch
        ' matches when it is open, errored, or its id is in IncludBatchIds: (OPEN OR ERROR OR id
        ' IN list).
        Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
        newQueryCriteria.StartParen = True
        newQueryCriteria.colname = "Ref_Batch_Status_CD"
        newQueryCriteria.op = GalriVik.DataqueryOps._Equals
        newQueryCriteria.value = "OPEN"
        newQueryCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        Dim newQueryCriteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria
        newQueryCriteria2.colname = "Ref_Batch_Status_CD"
        newQueryCriteria2.op = GalriVik.DataqueryOps._Equals
        newQueryCriteria2.value = "ERROR"
        ' OR_ here carries the group on to the id test, so ERROR is not the last alternative as it
        ' is in SetWhere_Ref_Batch_Status_CD_ErrorOrOpen.
        newQueryCriteria2.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or


        Dim newQueryCriteria3 As DataQueryCriteria = DataQuery.NewQueryCriteria
        newQueryCriteria3.colname = "Store_Batch_HQ_ID"
        ' The ids are handed over as static IN values, as the IN_List methods do. They are not
        ' joined into a subquery string as in SetWhere_Item_ID_IN_List2.
        newQueryCriteria3.op = GalriVik.DataqueryOps.InQuery
        newQueryCriteria3.StaticInValues = IncludBatchIds
        ' The group opened on the OPEN test closes here, after the third alternative rather than
        ' after ERROR.
        newQueryCriteria3.EndParen = True
        newQueryCriteria3.DataQueryCriteriaCondition = DataQueryCriteriaCondition._And
    End Sub

    ''' <summary>
    ''' Matches batches whose type is STANDARDTRANSMIT or has no type, grouped as (type =
    ''' STANDARDTRANSMIT OR type IS NULL). Rows with an unset type are kept alongside standard ones.
    ''' </summary>
    Public Sub SetWhere_Store_Batch_Type_CD_NULLOrStandard()
        Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
        newQueryCriteria.StartParen = True
        ' The column is Ref_HQ_Store_Batch_Type_CD, the same one the type filters below use,
        ' although the method name says Store_Batch_Type_CD.
        newQueryCriteria.colname = "Ref_HQ_Store_Batch_Type_CD"
        newQueryCriteria.op = GalriVik.DataqueryOps._Equals
        newQueryCriteria.value = "STANDARDTRANSMIT"
        newQueryCriteria.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or

        Dim newQueryCriteria2 As DataQueryCriteria = DataQuery.NewQueryCriteria
        newQueryCriteria2.colname = "Ref_HQ_Store_Batch_Type_CD"
        newQueryCriteria2.op = GalriVik.DataqueryOps.IsNull
        ' The null test needs no value; only the column, operator and closing paren are set.
        newQueryCriteria2.EndParen = True

    End Sub

#Region " InSubQuery"
    'Needed to add these because normal set up is for values in by quoting them, we do not 
    'want that.  The sql trigger will quote it for us.  This has to do with the indicator sql trigger 
    ''' <summary>
    '''  Sets up InSubQuery criteria for the list of values passed in.  Only builds the InSubQuery string.
    ''' </summary>
    ''' <param name="values"></param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))

        ' An empty list adds no criterion, so the query is not narrowed by Item_ID. A list that is
        ' Nothing throws here when Count is read.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Item_ID"
            newQueryCriteria.op = DataqueryOps.InQuery

            'Build the SubQuery
            Dim SubQuery As String = String.Empty
            ' Non-numeric values are skipped and the rest are written in invariant culture, with
            ' ", " between them and no quotes added. For example, {"101", "205", "317"} becomes
            ' "101, 205, 317".
            For Each value As String In values
                If Not IsNumeric(value) Then Continue For

                ' The separator test looks at the built string, not a loop index, so skipped
                ' values put no separator in.
                If SubQuery <> String.Empty Then
                    SubQuery &= ", "
                End If

                SubQuery &= CDec(value).ToString(Globalization.CultureInfo.InvariantCulture)
            Next

            'Set newQueryCriteria.NamedSubQuery to the Built subquery.
            If SubQuery = String.Empty Then SubQuery = "NULL"
            newQueryCriteria.NamedSubQuery = SubQuery

        End If

    End Sub
#End Region


    ''' <summary>
    ''' Sets criterias for Equal operator on the Store_Batch_HQ_ID field
    ''' </summary>
    ''' <param name="value">Decimal</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_ID_Equals(ByVal value As String)
        ' Nothing, empty or whitespace input adds no criterion. A non-numeric value is dropped
        ' without any error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' CDbl catches every spelling of zero, such as "0", "0.00" or " 0 ", so none of
                ' them adds a criterion.
                If CDbl(value) = 0 Then 'This is a primary key...do not alow criteria for where Store_Batch_HQ_ID = 0
                Else
                    ' CDec runs only after IsNumeric has passed, so the criterion carries a
                    ' Decimal to match the "Decimal" type name given with it.
                    m_DataQuery.AddCriteria("Store_Batch_HQ_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for GreaterThan operator on the Store_Batch_HQ_ID field
    ''' </summary>
    ''' <param name="value">Decimal</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' Unlike Equals, zero is accepted here. The value is passed as the original
                ' string, not converted with CDec.
                m_DataQuery.AddCriteria("Store_Batch_HQ_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Store_Batch_HQ_ID_IN_List(ByVal values As List(Of String))

        ' An empty list adds no criterion, and a list that is Nothing throws on Count. Each value
        ' is handed over as a static IN value rather than as one joined subquery string.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Store_Batch_HQ_ID"
            newQueryCriteria.op = DataqueryOps.InQuery
            newQueryCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Store_Batch_HQ_ID field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_ID_IsNull()
        m_DataQuery.AddCriteria("Store_Batch_HQ_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub



    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Store_Batch_HQ_ID field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_Batch_HQ_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Name_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' This call leaves out the trailing True that EqualsNoCase passes; that flag is the only
        ' difference between the two methods.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for Contains operator on the Name_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The trailing True is the same flag EqualsNoCase passes. Every Contains, StartsWith
            ' and EndsWith call in this class sets it.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for StartsWith operator on the Name_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for EndsWith operator on the Name_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Name_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for generic query option.
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' QueryOption picks the operator, and an unrecognised code adds nothing. Nothing takes the
        ' "E" branch, because VB's = treats a Nothing string as equal to String.Empty. Codes are
        ' compared exactly, so "c" or "sw" in lower case match no branch.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'C=Contains,E=Equals
            'SW=StartsWith, EW=EndsWith
            'ENC=EqualsNoCaseSensitive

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

    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing; a list that is Nothing throws when Count is read.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Name_TX"
            newQueryCriteria.op = DataqueryOps.InQuery
            newQueryCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Name_TX field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Name_TX field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Store_Catalog_ID field
    ''' </summary>
    ''' <param name="value">Decimal</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Catalog_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' As with Store_Batch_HQ_ID, any zero spelling, such as "0" or "0.0", adds no
                ' criterion. Non-numeric text is dropped without error.
                If CDbl(value) = 0 Then 'This is a primary key...do not alow criteria for where Store_Catalog_ID = 0
                Else
                    m_DataQuery.AddCriteria("Store_Catalog_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for GreaterThan operator on the Store_Catalog_ID field
    ''' </summary>
    ''' <param name="value">Decimal</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Catalog_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' Zero is accepted here, and the raw string is passed instead of a CDec value.
                m_DataQuery.AddCriteria("Store_Catalog_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub
    Public Sub SetWhere_Store_Catalog_ID_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing; a list that is Nothing throws when Count is read.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Store_Catalog_ID"
            newQueryCriteria.op = DataqueryOps.InQuery
            newQueryCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Store_Catalog_ID field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Catalog_ID_IsNull()
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub



    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Store_Catalog_ID field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Catalog_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_Catalog_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Ref_Batch_Status_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Batch_Status_CD_Equals(ByVal value As String)
        ' This is case-sensitive in the same sense as Name_TX Equals, because it has no trailing
        ' True. SetWhere_Ref_Batch_Status_CD_EqualsNoCase is the variant with the flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for Contains operator on the Ref_Batch_Status_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Batch_Status_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for StartsWith operator on the Ref_Batch_Status_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Batch_Status_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for EndsWith operator on the Ref_Batch_Status_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Batch_Status_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Ref_Batch_Status_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Batch_Status_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for generic query option.
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Batch_Status_CD(ByVal value As String, ByVal QueryOption As String)
        ' These are the same option codes and fallbacks as SetWhere_Name_TX. Nothing or "" gives
        ' the plain Equal, and an unknown code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'C=Contains,E=Equals
            'SW=StartsWith, EW=EndsWith
            'ENC=EqualsNoCaseSensitive

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Batch_Status_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_Batch_Status_CD_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing; a list that is Nothing throws when Count is read.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Ref_Batch_Status_CD"
            newQueryCriteria.op = DataqueryOps.InQuery
            newQueryCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Ref_Batch_Status_CD field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Batch_Status_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Ref_Batch_Status_CD field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_Batch_Status_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Batch_Status_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Store_Batch_HQ_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_DT_Equals(ByVal value As String)
        ' IsDate and CDate parse with the current culture's date settings. The same text can give
        ' a different date, or fail IsDate, on a machine with other regional settings. No
        ' TruncDate is set here, unlike DateTrunc.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Store_Batch_HQ_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for range query operator on the Store_Batch_HQ_DT field
    ''' </summary>
    ''' <param name="StartValue">DateTime</param>
    ''' <param name="EndValue">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This short overload always passes True for TruncDateField.
        SetWhere_Store_Batch_HQ_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets criterias for range query operator on the Store_Batch_HQ_DT field
    ''' </summary>
    ''' <param name="StartValue">DateTime</param>
    ''' <param name="EndValue">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue decides whether anything is added. An empty start adds nothing even when
        ' EndValue is a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(Nothing) is False, so a missing or unparsable EndValue falls through to the
            ' single-date branch instead of being rejected.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim rangeQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                rangeQuery.colname = "Store_Batch_HQ_DT"
                rangeQuery.value = CDate(StartValue)
                rangeQuery.Endvalue = CDate(EndValue)
                ' Range takes value as the start and Endvalue as the end. Nothing here checks that
                ' the start is not after the end.
                rangeQuery.op = DataqueryOps.Between
                rangeQuery.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then 'End value Not Range, equals only
                Dim datequery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datequery.colname = "Store_Batch_HQ_DT"
                datequery.value = CDate(StartValue)
                datequery.op = DataqueryOps._Equals
                ' This uses the same TruncDateField as the range branch, so both paths treat the
                ' time part alike.
                datequery.TruncDate = TruncDateField
                datequery.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Store_Batch_HQ_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_DT_DateTrunc(ByVal value As String)
        ' This behaves like Equals but always sets TruncDate, whichever overload a caller might
        ' use elsewhere.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim newQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Store_Batch_HQ_DT"
            newQueryCriteria.value = CDate(value)
            newQueryCriteria.op = DataqueryOps._Equals
            newQueryCriteria.TruncDate = True
            newQueryCriteria.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Sets criterias for GreaterThan operator on the Store_Batch_HQ_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_DT_GreaterThan(ByVal value As DateTime)
        ' The argument is already a DateTime, so there is no parsing and no empty check. Every
        ' call adds a criterion, including one for DateTime.MinValue.
        m_DataQuery.AddCriteria("Store_Batch_HQ_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Sets criterias for LessThan operator on the Store_Batch_HQ_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_DT_LessThan(ByVal value As DateTime)
        ' Every call adds a criterion, as with GreaterThan, and the value is passed unchanged.
        m_DataQuery.AddCriteria("Store_Batch_HQ_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Store_Batch_HQ_DT field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_DT_IsNull()
        m_DataQuery.AddCriteria("Store_Batch_HQ_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Store_Batch_HQ_DT field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Store_Batch_HQ_DT_IsNotNull()
        m_DataQuery.AddCriteria("Store_Batch_HQ_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Log_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Log_TX_Equals(ByVal value As String)
        ' Nothing, empty or whitespace adds no criterion. Without the trailing True, this is the
        ' counterpart of SetWhere_Log_TX_EqualsNoCase.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for Contains operator on the Log_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Log_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for StartsWith operator on the Log_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Log_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for EndsWith operator on the Log_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Log_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Log_TX field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Log_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for generic query option.
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Log_TX(ByVal value As String, ByVal QueryOption As String)
        ' The option codes match SetWhere_Name_TX. "E", "" and Nothing all give the plain Equal,
        ' and unknown codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'C=Contains,E=Equals
            'SW=StartsWith, EW=EndsWith
            'ENC=EqualsNoCaseSensitive

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Log_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Log_TX_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing; a list that is Nothing throws when Count is read.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Log_TX"
            newQueryCriteria.op = DataqueryOps.InQuery
            newQueryCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Log_TX field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Log_TX_IsNull()
        m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Log_TX field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Log_TX_IsNotNull()
        m_DataQuery.AddCriteria("Log_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Creat_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' The input is parsed with the current culture. This is an exact match including the time
        ' part, because TruncDate is not set.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for range query operator on the Creat_DT field
    ''' </summary>
    ''' <param name="StartValue">DateTime</param>
    ''' <param name="EndValue">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This short overload always truncates.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets criterias for range query operator on the Creat_DT field
    ''' </summary>
    ''' <param name="StartValue">DateTime</param>
    ''' <param name="EndValue">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' An empty StartValue adds nothing, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' An EndValue that is Nothing or unparsable leads to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim rangeQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                rangeQuery.colname = "Creat_DT"
                rangeQuery.value = CDate(StartValue)
                rangeQuery.Endvalue = CDate(EndValue)
                rangeQuery.op = DataqueryOps.Between
                rangeQuery.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then 'End value Not Range, equals only
                Dim datequery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datequery.colname = "Creat_DT"
                datequery.value = CDate(StartValue)
                datequery.op = DataqueryOps._Equals
                ' Truncation follows the same flag as the range branch.
                datequery.TruncDate = TruncDateField
                datequery.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Creat_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' This always sets TruncDate, unlike SetWhere_Creat_DT_Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim newQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Creat_DT"
            newQueryCriteria.value = CDate(value)
            newQueryCriteria.op = DataqueryOps._Equals
            newQueryCriteria.TruncDate = True
            newQueryCriteria.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Sets criterias for GreaterThan operator on the Creat_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' There is no validation, so each call adds a criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Sets criterias for LessThan operator on the Creat_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Creat_DT field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Creat_DT field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Creat_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' This leaves out the trailing True that SetWhere_Creat_BY_EqualsNoCase passes.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for Contains operator on the Creat_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for StartsWith operator on the Creat_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for EndsWith operator on the Creat_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Creat_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for generic query option.
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' The option codes match SetWhere_Name_TX. Nothing and "" take the "E" branch, and unknown
        ' codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'C=Contains,E=Equals
            'SW=StartsWith, EW=EndsWith
            'ENC=EqualsNoCaseSensitive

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

    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing; a list that is Nothing throws when Count is read.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Creat_BY"
            newQueryCriteria.op = DataqueryOps.InQuery
            newQueryCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Creat_BY field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Creat_BY field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Mod_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' The input is parsed with the current culture, and the time part is kept because
        ' TruncDate is not set.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for range query operator on the Mod_DT field
    ''' </summary>
    ''' <param name="StartValue">DateTime</param>
    ''' <param name="EndValue">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This short overload always truncates.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets criterias for range query operator on the Mod_DT field
    ''' </summary>
    ''' <param name="StartValue">DateTime</param>
    ''' <param name="EndValue">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' An empty StartValue adds nothing, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' An EndValue that is Nothing or unparsable leads to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim rangeQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                rangeQuery.colname = "Mod_DT"
                rangeQuery.value = CDate(StartValue)
                rangeQuery.Endvalue = CDate(EndValue)
                rangeQuery.op = DataqueryOps.Between
                rangeQuery.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then 'End value Not Range, equals only
                Dim datequery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datequery.colname = "Mod_DT"
                datequery.value = CDate(StartValue)
                datequery.op = DataqueryOps._Equals
                datequery.TruncDate = TruncDateField
                datequery.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Mod_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' This always sets TruncDate, unlike SetWhere_Mod_DT_Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim newQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Mod_DT"
            newQueryCriteria.value = CDate(value)
            newQueryCriteria.op = DataqueryOps._Equals
            newQueryCriteria.TruncDate = True
            newQueryCriteria.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Sets criterias for GreaterThan operator on the Mod_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' There is no validation, so each call adds a criterion.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Sets criterias for LessThan operator on the Mod_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Mod_DT field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Mod_DT field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Mod_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' This leaves out the trailing True that SetWhere_Mod_BY_EqualsNoCase passes.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for Contains operator on the Mod_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for StartsWith operator on the Mod_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for EndsWith operator on the Mod_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Mod_BY field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for generic query option.
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' The option codes match SetWhere_Name_TX. Nothing and "" take the "E" branch, and unknown
        ' codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'C=Contains,E=Equals
            'SW=StartsWith, EW=EndsWith
            'ENC=EqualsNoCaseSensitive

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

    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing; a list that is Nothing throws when Count is read.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Mod_BY"
            newQueryCriteria.op = DataqueryOps.InQuery
            newQueryCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Mod_BY field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Mod_BY field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Activ_YN field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' The value is compared as text. This leaves out the trailing True that
        ' SetWhere_Activ_YN_EqualsNoCase passes.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for Contains operator on the Activ_YN field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for StartsWith operator on the Activ_YN field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for EndsWith operator on the Activ_YN field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Activ_YN field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for generic query option.
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' The option codes match SetWhere_Name_TX. Nothing and "" take the "E" branch, and unknown
        ' codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'C=Contains,E=Equals
            'SW=StartsWith, EW=EndsWith
            'ENC=EqualsNoCaseSensitive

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

    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing; a list that is Nothing throws when Count is read.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Activ_YN"
            newQueryCriteria.op = DataqueryOps.InQuery
            newQueryCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Activ_YN field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Activ_YN field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Ref_HQ_Store_Batch_Type_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_Equals(ByVal value As String)
        ' This is the plain equal on the batch type column.
        ' SetWhere_Store_Batch_Type_CD_NULLOrStandard also matches rows whose type is NULL, but
        ' this method does not.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps._Equals)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for Contains operator on the Ref_HQ_Store_Batch_Type_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for StartsWith operator on the Ref_HQ_Store_Batch_Type_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.StartsWith, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for EndsWith operator on the Ref_HQ_Store_Batch_Type_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Ref_HQ_Store_Batch_Type_CD field
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps._Equals, True)
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for generic query option.
    ''' </summary>
    ''' <param name="value">String</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD(ByVal value As String, ByVal QueryOption As String)
        ' The option codes match SetWhere_Name_TX. Nothing and "" take the "E" branch, and unknown
        ' codes add nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            'C=Contains,E=Equals
            'SW=StartsWith, EW=EndsWith
            'ENC=EqualsNoCaseSensitive

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_IN_List(ByVal values As List(Of String))

        ' An empty list adds nothing; a list that is Nothing throws when Count is read.
        If values.Count > 0 Then
            Dim newQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Ref_HQ_Store_Batch_Type_CD"
            newQueryCriteria.op = DataqueryOps.InQuery
            newQueryCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Ref_HQ_Store_Batch_Type_CD field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Ref_HQ_Store_Batch_Type_CD field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Ref_HQ_Store_Batch_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_HQ_Store_Batch_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Sets criterias for Equal operator on the Transmit_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Transmit_DT_Equals(ByVal value As String)
        ' The input is parsed with the current culture, and the time part is kept because
        ' TruncDate is not set.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Transmit_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for range query operator on the Transmit_DT field
    ''' </summary>
    ''' <param name="StartValue">DateTime</param>
    ''' <param name="EndValue">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Transmit_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This short overload always truncates.
        SetWhere_Transmit_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Sets criterias for range query operator on the Transmit_DT field
    ''' </summary>
    ''' <param name="StartValue">DateTime</param>
    ''' <param name="EndValue">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Transmit_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' An empty StartValue adds nothing, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' An EndValue that is Nothing or unparsable leads to the single-date branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim rangeQuery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                rangeQuery.colname = "Transmit_DT"
                rangeQuery.value = CDate(StartValue)
                rangeQuery.Endvalue = CDate(EndValue)
                rangeQuery.op = DataqueryOps.Between
                rangeQuery.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then 'End value Not Range, equals only
                Dim datequery As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                datequery.colname = "Transmit_DT"
                datequery.value = CDate(StartValue)
                datequery.op = DataqueryOps._Equals
                datequery.TruncDate = TruncDateField
                datequery.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets criterias for Equal operator on the Transmit_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Transmit_DT_DateTrunc(ByVal value As String)
        ' This always sets TruncDate, unlike SetWhere_Transmit_DT_Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim newQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
            newQueryCriteria.colname = "Transmit_DT"
            newQueryCriteria.value = CDate(value)
            newQueryCriteria.op = DataqueryOps._Equals
            newQueryCriteria.TruncDate = True
            newQueryCriteria.DataType = "DateTime"
        End If

    End Sub
    ''' <summary>
    ''' Sets criterias for GreaterThan operator on the Transmit_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Transmit_DT_GreaterThan(ByVal value As DateTime)
        ' There is no validation, so each call adds a criterion.
        m_DataQuery.AddCriteria("Transmit_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Sets criterias for LessThan operator on the Transmit_DT field
    ''' </summary>
    ''' <param name="value">DateTime</param>
    ''' <remarks></remarks>
    Public Sub SetWhere_Transmit_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Transmit_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Sets criterias for IsNull operator on the Transmit_DT field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Transmit_DT_IsNull()
        m_DataQuery.AddCriteria("Transmit_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Sets criterias for IsNotNull operator on the Transmit_DT field
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetWhere_Transmit_DT_IsNotNull()
        m_DataQuery.AddCriteria("Transmit_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region

End Class
