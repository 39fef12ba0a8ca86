''' <summary>
''' Provides convenience properties and methods for setting where criteria of V_MfgOrderReportQueryHelper queries
''' </summary>
Public Class V_MfgOrderReportQueryHelper
        Inherits GalriVik.BaseQueryHelper

#Region "Where Methods"

#Region "Where Methods for Field Mfg_Order_DT"

    ''' <summary>
    ''' Where method for column Mfg_Order_DT
    '''</summary>
    Public Sub SetWhere_Mfg_Order_DT_Equals(ByVal value as String)

        ' Only text that IsDate accepts adds a criterion. Nothing, blanks and unparseable text are
        ' skipped. This path goes through AddCriteria and sets no TruncDate flag, unlike
        ' SetWhere_Mfg_Order_DT_DateTrunc.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mfg_Order_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Date range Where method for column Mfg_Order_DT
    '''</summary>
    Public Sub SetWhere_Mfg_Order_DT_Range(StartValue as String, EndValue As String)
        ' Callers of this overload always get TruncDate set to True on whichever criterion is
        ' built.
        SetWhere_Mfg_Order_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Date range Where method for column Mfg_Order_DT with option to truncate time fields
    '''</summary>
    Public Sub SetWhere_Mfg_Order_DT_Range(StartValue as String, EndValue As String, TruncDateField As Boolean)

        ' A blank or whitespace-only StartValue adds no criterion, even when EndValue holds a
        ' valid date. No open-ended form bounded only by EndValue exists here.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then

            ' Both ends must parse as dates to build a range. IsDate returns False for Nothing, so
            ' a missing or unparseable EndValue drops to the single-date branch below instead of
            ' raising an error.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                     .ColName = "Mfg_Order_DT"
                     ' CDate reads the text with the current culture's date rules, so one string
                     ' can give a different day and month on machines with other settings. IsDate
                     ' above uses the same rules, so this cast does not throw.
                     .Value = CDate(StartValue)
                     .EndValue = CDate(EndValue)
                     .Op = GalriVik.DataqueryOps.Between
                     ' The flag is passed through unchanged. The two-argument overload always
                     ' supplies True.
                     .TruncDate = TruncDateField
                End With
            Else
                ' A valid start with an invalid or missing end becomes an equality test on the
                ' start date alone. TruncDateField is still honoured.
                If IsDate(StartValue) Then
                    With m_DataQuery.NewQueryCriteria
                         .ColName = "Mfg_Order_DT"
                         .Value = CDate(StartValue)
                         .Op = GalriVik.DataqueryOps._Equals
                         .TruncDate = TruncDateField
                         .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

     ''' <summary>
     ''' Builds the same criterion as the range method does when only the start parses and
     ''' truncation is on: EQUALS, DateTime type, TruncDate True.
     ''' </summary>
     Public Sub SetWhere_Mfg_Order_DT_DateTrunc(value As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            
            ' Text that is not a date is ignored without an error, so a typo silently widens the
            ' result set.
            If IsDate(value) Then
                With m_DataQuery.NewQueryCriteria
                     .ColName = "Mfg_Order_DT"
                     .Value = CDate(value)
                     .Op = GalriVik.DataqueryOps._Equals
                     .TruncDate = True
                     .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    ''' <summary>
    ''' Where method for column Mfg_Order_DT
    '''</summary>
    Public Sub SetWhere_Mfg_Order_DT_GreaterThan(ByVal value as DateTime)

        ' DateTime is a value type, so every call adds a criterion with no skip path. A caller
        ' passing Nothing gets DateTime.MinValue as the bound.
        m_DataQuery.AddCriteria("Mfg_Order_DT", value, "DateTime", GalriVik.DataqueryOps.GREATERTHAN )

    End Sub
    
    ''' <summary>
    ''' Where method for column Mfg_Order_DT
    '''</summary>
    Public Sub SetWhere_Mfg_Order_DT_LessThan(ByVal value as DateTime)

        ' No check is made on the value here either. Nothing arrives as DateTime.MinValue.
        m_DataQuery.AddCriteria("Mfg_Order_DT", value, "DateTime", GalriVik.DataqueryOps.LESSTHAN )

    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Mfg_Order_DT
    '''</summary>
    Public Sub SetWhere_Mfg_Order_DT_IsNull()

        m_DataQuery.AddCriteria("Mfg_Order_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Mfg_Order_DT
    '''</summary>
    Public Sub SetWhere_Mfg_Order_DT_IsNotNull()

        m_DataQuery.AddCriteria("Mfg_Order_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#Region "Where Methods for Field Mfg_Order_ID"

    ''' <summary>
    ''' Where method for column Mfg_Order_ID
    '''</summary>
    Public Sub SetWhere_Mfg_Order_ID_Equals(ByVal value as String)

        ' Zero is treated like a blank: "0", "0.00" or "-0" all make CDbl return zero and add no
        ' criterion. AndAlso order matters, because IsNumeric must pass before CDbl runs or
        ' non-numeric text would throw. The zero test uses Double but the stored value is Decimal,
        ' so a number longer than 29 digits passes both checks and then overflows in CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Mfg_Order_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Where method for column Mfg_Order_ID
    '''</summary>
    Public Sub SetWhere_Mfg_Order_ID_GreaterThan(ByVal value as String)

        ' Unlike Equals, zero is accepted here, so "0" adds a greater-than-zero test. The value is
        ' handed on as the original text, not converted with CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_Order_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN )
        End If
    End Sub
    
    ''' <summary>
    ''' IN Where method for column Mfg_Order_ID 
    '''</summary>
    Public Sub SetWhere_Mfg_Order_ID_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing, because Count is read without a check. An empty list adds no
        ' criterion. Entries are not tested for being numeric.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Mfg_Order_ID"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Mfg_Order_ID
    '''</summary>
    Public Sub SetWhere_Mfg_Order_ID_IsNull()

        m_DataQuery.AddCriteria("Mfg_Order_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Mfg_Order_ID
    '''</summary>
    Public Sub SetWhere_Mfg_Order_ID_IsNotNull()

        m_DataQuery.AddCriteria("Mfg_Order_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#Region "Where Methods for Field Ref_Mfg_Order_Sts_CD"

    ''' <summary>
    ''' Where method for column Ref_Mfg_Order_Sts_CD
    '''</summary>
    Public Sub SetWhere_Ref_Mfg_Order_Sts_CD_Equals(ByVal value as String)

        ' Whitespace-only text counts as blank and adds nothing. A value that passes is stored
        ' untrimmed, so " A1" keeps its leading space. This is the only string method that omits
        ' the trailing True flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Ref_Mfg_Order_Sts_CD
    '''</summary>
    Public Sub SetWhere_Ref_Mfg_Order_Sts_CD_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Passes the trailing True flag, as StartsWith, EndsWith and EqualsNoCase do. Only
            ' plain Equals leaves it off.
            m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column Ref_Mfg_Order_Sts_CD
    '''</summary>
    Public Sub SetWhere_Ref_Mfg_Order_Sts_CD_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column Ref_Mfg_Order_Sts_CD
    '''</summary>
    Public Sub SetWhere_Ref_Mfg_Order_Sts_CD_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column Ref_Mfg_Order_Sts_CD
    '''</summary>
    Public Sub SetWhere_Ref_Mfg_Order_Sts_CD_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The operator is the same as in Equals. The trailing True flag is the only difference
            ' between the two methods.
            m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Ref_Mfg_Order_Sts_CD
    '''</summary>
    Public Sub SetWhere_Ref_Mfg_Order_Sts_CD(ByVal value as String, QueryOption as String)

        ' The option codes map as follows: C is contains, E or blank is plain equals, SW is
        ' starts-with, EW is ends-with, and ENC is EQUALS with the True flag. Any other code adds
        ' no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            ' Branches are tested in order, and only the first matching branch adds a criterion.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' VB's = on String treats Nothing as equal to an empty string, so a Nothing
                ' QueryOption also lands in this branch.
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC builds the same criterion as SetWhere_Ref_Mfg_Order_Sts_CD_EqualsNoCase.
                m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column Ref_Mfg_Order_Sts_CD 
    '''</summary>
    Public Sub SetWhere_Ref_Mfg_Order_Sts_CD_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing, because Count is read before any check. An empty list adds
        ' no criterion.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Ref_Mfg_Order_Sts_CD"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column Ref_Mfg_Order_Sts_CD
    '''</summary>
    Public Sub SetWhere_Ref_Mfg_Order_Sts_CD_IsNull()

        m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Ref_Mfg_Order_Sts_CD
    '''</summary>
    Public Sub SetWhere_Ref_Mfg_Order_Sts_CD_IsNotNull()

        m_DataQuery.AddCriteria("Ref_Mfg_Order_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field Mfg_Order_Name_TX"

    ''' <summary>
    ''' Where method for column Mfg_Order_Name_TX
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Name_TX_Equals(ByVal value as String)

        ' Whitespace-only text adds nothing. Passing text is stored as given, without trimming,
        ' and without the trailing True flag.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Mfg_Order_Name_TX
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Name_TX_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column Mfg_Order_Name_TX
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Name_TX_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column Mfg_Order_Name_TX
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Name_TX_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column Mfg_Order_Name_TX
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Name_TX_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Mfg_Order_Name_TX
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Name_TX(ByVal value as String, QueryOption as String)

        ' The codes are the same as for the other text columns: C, E or blank, SW, EW, ENC.
        ' Unknown codes add nothing, and Nothing behaves like blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption reaches this branch, giving equality without the
                ' True flag.
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mfg_Order_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column Mfg_Order_Name_TX 
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Name_TX_IN_List(ByVal values as List(Of String))

        ' Count is read directly, so values must not be Nothing. An empty list is a no-op.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Mfg_Order_Name_TX"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column Mfg_Order_Name_TX
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Mfg_Order_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Mfg_Order_Name_TX
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Mfg_Order_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field Status"

    ''' <summary>
    ''' Where method for column Status
    '''</summary>
    Public Sub SetWhere_Status_Equals(ByVal value as String)

        ' A blank or whitespace-only Status adds no criterion. Other values go through untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Status
    '''</summary>
    Public Sub SetWhere_Status_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column Status
    '''</summary>
    Public Sub SetWhere_Status_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column Status
    '''</summary>
    Public Sub SetWhere_Status_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column Status
    '''</summary>
    Public Sub SetWhere_Status_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Status
    '''</summary>
    Public Sub SetWhere_Status(ByVal value as String, QueryOption as String)

        ' Only the first matching option code adds a criterion. An unrecognised code leaves the
        ' query unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing QueryOption compares equal to String.Empty and lands here.
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column Status 
    '''</summary>
    Public Sub SetWhere_Status_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing, because Count is read unguarded. An empty list adds nothing.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Status"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column Status
    '''</summary>
    Public Sub SetWhere_Status_IsNull()

        m_DataQuery.AddCriteria("Status", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Status
    '''</summary>
    Public Sub SetWhere_Status_IsNotNull()

        m_DataQuery.AddCriteria("Status", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field Mfg_Order_Dtl_ID"

    ''' <summary>
    ''' Where method for column Mfg_Order_Dtl_ID
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Dtl_ID_Equals(ByVal value as String)

        ' "0", "0.00" and "-0" are skipped like blanks. Text beyond Decimal's range passes
        ' IsNumeric and the zero test, then overflows in CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Where method for column Mfg_Order_Dtl_ID
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Dtl_ID_GreaterThan(ByVal value as String)

        ' Zero is accepted here, unlike in Equals. The text is passed on without conversion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN )
        End If
    End Sub
    
    ''' <summary>
    ''' IN Where method for column Mfg_Order_Dtl_ID 
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Dtl_ID_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing. An empty list is ignored, and entries are not checked for
        ' being numeric.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Mfg_Order_Dtl_ID"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Mfg_Order_Dtl_ID
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Dtl_ID_IsNull()

        m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Mfg_Order_Dtl_ID
    '''</summary>
    Public Sub SetWhere_Mfg_Order_Dtl_ID_IsNotNull()

        m_DataQuery.AddCriteria("Mfg_Order_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#Region "Where Methods for Field Item_ID"

    ''' <summary>
    ''' Where method for column Item_ID
    '''</summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value as String)

        ' A value that CDbl reads as zero adds no criterion, so Item_ID zero cannot be matched
        ' through this method.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Where method for column Item_ID
    '''</summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value as String)

        ' Zero passes here and gives a greater-than-zero test. The value stays as text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN )
        End If
    End Sub
    
    ''' <summary>
    ''' IN Where method for column Item_ID 
    '''</summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values as List(Of String))

        ' A Nothing list raises an error at Count. An empty list adds no criterion.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Item_ID"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Item_ID
    '''</summary>
    Public Sub SetWhere_Item_ID_IsNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Item_ID
    '''</summary>
    Public Sub SetWhere_Item_ID_IsNotNull()

        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#Region "Where Methods for Field Qty_NR"

    ''' <summary>
    ''' Where method for column Qty_NR
    '''</summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value as String)

        ' A quantity that reads as zero is skipped like a blank, so this method cannot select rows
        ' whose Qty_NR equals zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Qty_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Where method for column Qty_NR
    '''</summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value as String)

        ' "0" is accepted and yields Qty_NR greater than zero. Negative text such as "-5" also
        ' passes IsNumeric.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN )
        End If
    End Sub
    
    ''' <summary>
    ''' IN Where method for column Qty_NR 
    '''</summary>
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Qty_NR"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Qty_NR
    '''</summary>
    Public Sub SetWhere_Qty_NR_IsNull()

        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Qty_NR
    '''</summary>
    Public Sub SetWhere_Qty_NR_IsNotNull()

        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#Region "Where Methods for Field Cost_NR"

    ''' <summary>
    ''' Where method for column Cost_NR
    '''</summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value as String)

        ' A cost that reads as zero, such as "0.00", adds no criterion, so zero-cost rows cannot
        ' be selected through this method.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Cost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Where method for column Cost_NR
    '''</summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value as String)

        ' Zero is accepted here. The value is handed over as the original text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN )
        End If
    End Sub
    
    ''' <summary>
    ''' IN Where method for column Cost_NR 
    '''</summary>
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values as List(Of String))

        ' Count is read unguarded, so values must not be Nothing. An empty list is a no-op.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Cost_NR"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Cost_NR
    '''</summary>
    Public Sub SetWhere_Cost_NR_IsNull()

        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Cost_NR
    '''</summary>
    Public Sub SetWhere_Cost_NR_IsNotNull()

        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#Region "Where Methods for Field Location_ID"

    ''' <summary>
    ''' Where method for column Location_ID
    '''</summary>
    Public Sub SetWhere_Location_ID_Equals(ByVal value as String)

        ' Zero counts as blank. Text longer than 29 digits passes the checks and then overflows in
        ' CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Where method for column Location_ID
    '''</summary>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value as String)

        ' Zero is allowed, unlike in Equals. No CDec conversion is applied.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Location_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN )
        End If
    End Sub
    
    ''' <summary>
    ''' IN Where method for column Location_ID 
    '''</summary>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Location_ID"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Location_ID
    '''</summary>
    Public Sub SetWhere_Location_ID_IsNull()

        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Location_ID
    '''</summary>
    Public Sub SetWhere_Location_ID_IsNotNull()

        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#Region "Where Methods for Field Style_TX"

    ''' <summary>
    ''' Where method for column Style_TX
    '''</summary>
    Public Sub SetWhere_Style_TX_Equals(ByVal value as String)

        ' Whitespace-only text adds nothing. Passing text keeps its surrounding spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Style_TX
    '''</summary>
    Public Sub SetWhere_Style_TX_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column Style_TX
    '''</summary>
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column Style_TX
    '''</summary>
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column Style_TX
    '''</summary>
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Style_TX
    '''</summary>
    Public Sub SetWhere_Style_TX(ByVal value as String, QueryOption as String)

        ' Only the first matching code adds a criterion. Unknown codes add nothing, and Nothing
        ' behaves like blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption ends up here.
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column Style_TX 
    '''</summary>
    Public Sub SetWhere_Style_TX_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing, because Count is read unguarded. An empty list is ignored.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Style_TX"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column Style_TX
    '''</summary>
    Public Sub SetWhere_Style_TX_IsNull()

        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Style_TX
    '''</summary>
    Public Sub SetWhere_Style_TX_IsNotNull()

        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field Size_TX"

    ''' <summary>
    ''' Where method for column Size_TX
    '''</summary>
    Public Sub SetWhere_Size_TX_Equals(ByVal value as String)

        ' Blank or whitespace-only text is skipped. Other text is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Size_TX
    '''</summary>
    Public Sub SetWhere_Size_TX_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column Size_TX
    '''</summary>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column Size_TX
    '''</summary>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column Size_TX
    '''</summary>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Size_TX
    '''</summary>
    Public Sub SetWhere_Size_TX(ByVal value as String, QueryOption as String)

        ' Option codes C, E or blank, SW, EW and ENC are the only ones acted on.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption reaches this branch.
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column Size_TX 
    '''</summary>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Size_TX"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column Size_TX
    '''</summary>
    Public Sub SetWhere_Size_TX_IsNull()

        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Size_TX
    '''</summary>
    Public Sub SetWhere_Size_TX_IsNotNull()

        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field Mfg_ID"

    ''' <summary>
    ''' Where method for column Mfg_ID
    '''</summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value as String)

        ' Zero, in any spelling that CDbl reads as zero, adds no criterion. Text beyond Decimal's
        ' range overflows in CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Where method for column Mfg_ID
    '''</summary>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value as String)

        ' Zero is accepted here. The text is passed on unconverted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN )
        End If
    End Sub
    
    ''' <summary>
    ''' IN Where method for column Mfg_ID 
    '''</summary>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values as List(Of String))

        ' Count is read without a check, so values must not be Nothing. An empty list is ignored.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Mfg_ID"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Mfg_ID
    '''</summary>
    Public Sub SetWhere_Mfg_ID_IsNull()

        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Mfg_ID
    '''</summary>
    Public Sub SetWhere_Mfg_ID_IsNotNull()

        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#Region "Where Methods for Field Color_ID"

    ''' <summary>
    ''' Where method for column Color_ID
    '''</summary>
    Public Sub SetWhere_Color_ID_Equals(ByVal value as String)

        ' A Color_ID that reads as zero is skipped like a blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Color_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Where method for column Color_ID
    '''</summary>
    Public Sub SetWhere_Color_ID_GreaterThan(ByVal value as String)

        ' Zero passes here, giving Color_ID greater than zero.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Color_ID", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN )
        End If
    End Sub
    
    ''' <summary>
    ''' IN Where method for column Color_ID 
    '''</summary>
    Public Sub SetWhere_Color_ID_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Color_ID"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Color_ID
    '''</summary>
    Public Sub SetWhere_Color_ID_IsNull()

        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Color_ID
    '''</summary>
    Public Sub SetWhere_Color_ID_IsNotNull()

        m_DataQuery.AddCriteria("Color_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#Region "Where Methods for Field Vendor_Name_TX"

    ''' <summary>
    ''' Where method for column Vendor_Name_TX
    '''</summary>
    Public Sub SetWhere_Vendor_Name_TX_Equals(ByVal value as String)

        ' Whitespace-only text is treated as blank. Passing text is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Vendor_Name_TX
    '''</summary>
    Public Sub SetWhere_Vendor_Name_TX_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column Vendor_Name_TX
    '''</summary>
    Public Sub SetWhere_Vendor_Name_TX_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column Vendor_Name_TX
    '''</summary>
    Public Sub SetWhere_Vendor_Name_TX_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column Vendor_Name_TX
    '''</summary>
    Public Sub SetWhere_Vendor_Name_TX_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Vendor_Name_TX
    '''</summary>
    Public Sub SetWhere_Vendor_Name_TX(ByVal value as String, QueryOption as String)

        ' Unknown option codes add nothing. Nothing behaves like blank and selects plain equality.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption lands in this branch.
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Vendor_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column Vendor_Name_TX 
    '''</summary>
    Public Sub SetWhere_Vendor_Name_TX_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing. An empty list adds no criterion.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Vendor_Name_TX"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column Vendor_Name_TX
    '''</summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Vendor_Name_TX
    '''</summary>
    Public Sub SetWhere_Vendor_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Vendor_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field Color_Name_TX"

    ''' <summary>
    ''' Where method for column Color_Name_TX
    '''</summary>
    Public Sub SetWhere_Color_Name_TX_Equals(ByVal value as String)

        ' Blank or whitespace-only text is skipped. Passing text keeps any surrounding spaces.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Color_Name_TX
    '''</summary>
    Public Sub SetWhere_Color_Name_TX_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column Color_Name_TX
    '''</summary>
    Public Sub SetWhere_Color_Name_TX_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column Color_Name_TX
    '''</summary>
    Public Sub SetWhere_Color_Name_TX_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column Color_Name_TX
    '''</summary>
    Public Sub SetWhere_Color_Name_TX_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Color_Name_TX
    '''</summary>
    Public Sub SetWhere_Color_Name_TX(ByVal value as String, QueryOption as String)

        ' Only the first matching code adds a criterion. Unrecognised codes leave the query
        ' unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption reaches here.
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Color_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column Color_Name_TX 
    '''</summary>
    Public Sub SetWhere_Color_Name_TX_IN_List(ByVal values as List(Of String))

        ' Count is read unguarded, so values must not be Nothing. An empty list is a no-op.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Color_Name_TX"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column Color_Name_TX
    '''</summary>
    Public Sub SetWhere_Color_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Color_Name_TX
    '''</summary>
    Public Sub SetWhere_Color_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Color_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field ItemNum"

    ''' <summary>
    ''' Where method for column ItemNum
    '''</summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value as String)

        ' ItemNum is matched as text, not as a number, so " 12" and "12" are different values.
        ' Whitespace-only input adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column ItemNum
    '''</summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains passes the True flag. Plain Equals does not.
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column ItemNum
    '''</summary>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column ItemNum
    '''</summary>
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column ItemNum
    '''</summary>
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column ItemNum
    '''</summary>
    Public Sub SetWhere_ItemNum(ByVal value as String, QueryOption as String)

        ' Codes C, E or blank, SW, EW and ENC are recognised. Any other code adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption takes this branch.
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column ItemNum 
    '''</summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing. An empty list adds no criterion. Entries are compared as
        ' text.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "ItemNum"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column ItemNum
    '''</summary>
    Public Sub SetWhere_ItemNum_IsNull()

        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column ItemNum
    '''</summary>
    Public Sub SetWhere_ItemNum_IsNotNull()

        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field Name_TX"

    ''' <summary>
    ''' Where method for column Name_TX
    '''</summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value as String)

        ' Whitespace-only text adds nothing. Passing text is stored untrimmed.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Name_TX
    '''</summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column Name_TX
    '''</summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column Name_TX
    '''</summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column Name_TX
    '''</summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Name_TX
    '''</summary>
    Public Sub SetWhere_Name_TX(ByVal value as String, QueryOption as String)

        ' Only the first matching option code adds a criterion. Unknown codes are ignored.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption ends up here.
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column Name_TX 
    '''</summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values as List(Of String))

        ' Count is read without a check, so values must not be Nothing. An empty list is ignored.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Name_TX"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column Name_TX
    '''</summary>
    Public Sub SetWhere_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Name_TX
    '''</summary>
    Public Sub SetWhere_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field Location"

    ''' <summary>
    ''' Where method for column Location
    '''</summary>
    Public Sub SetWhere_Location_Equals(ByVal value as String)

        ' Location is the text column, separate from Location_ID. Whitespace-only input adds
        ' nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Location
    '''</summary>
    Public Sub SetWhere_Location_Contains(ByVal value as String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith Where method for column Location
    '''</summary>
    Public Sub SetWhere_Location_StartsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' EndsWith Where method for column Location
    '''</summary>
    Public Sub SetWhere_Location_EndsWith(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
        End If
    End Sub

    ''' <summary>
    ''' Where EqualsNoCase method for column Location
    '''</summary>
    Public Sub SetWhere_Location_EqualsNoCase(ByVal value as String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where method for column Location
    '''</summary>
    Public Sub SetWhere_Location(ByVal value as String, QueryOption as String)

        ' Unknown option codes add no criterion. Nothing behaves like blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then

            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' A Nothing or empty QueryOption reaches this branch.
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Location", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' IN Where method for column Location 
    '''</summary>
    Public Sub SetWhere_Location_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing. An empty list adds nothing.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Location"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub

    ''' <summary>
    ''' NULL Where method for column Location
    '''</summary>
    Public Sub SetWhere_Location_IsNull()

        m_DataQuery.AddCriteria("Location", String.Empty, "String", GalriVik.DataqueryOps.ISNULL)

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Location
    '''</summary>
    Public Sub SetWhere_Location_IsNotNull()

        m_DataQuery.AddCriteria("Location", String.Empty, "String", GalriVik.DataqueryOps.ISNOTNULL)

    End Sub
    
#End Region

#Region "Where Methods for Field Size_Units_NR"

    ''' <summary>
    ''' Where method for column Size_Units_NR
    '''</summary>
    Public Sub SetWhere_Size_Units_NR_Equals(ByVal value as String)

        ' A value that reads as zero is skipped, so Size_Units_NR equal to zero cannot be selected
        ' here. Text longer than 29 digits overflows in CDec.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Size_Units_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals )
        End If
    End Sub
    
    ''' <summary>
    ''' Where method for column Size_Units_NR
    '''</summary>
    Public Sub SetWhere_Size_Units_NR_GreaterThan(ByVal value as String)

        ' Zero is accepted and yields a greater-than-zero test. The text is not converted.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Size_Units_NR", value, "Decimal", GalriVik.DataqueryOps.GREATERTHAN )
        End If
    End Sub
    
    ''' <summary>
    ''' IN Where method for column Size_Units_NR 
    '''</summary>
    Public Sub SetWhere_Size_Units_NR_IN_List(ByVal values as List(Of String))

        ' values must not be Nothing, because Count is read unguarded. An empty list is a no-op.
        If values.Count > 0 Then
             With MyBase.DataQuery.NewQueryCriteria
             .colname = "Size_Units_NR"
             .op = GalriVik.DataqueryOps.InQuery
             .StaticInValues = values
             End With
        End If
    End Sub
    
    ''' <summary>
    ''' NULL Where method for column Size_Units_NR
    '''</summary>
    Public Sub SetWhere_Size_Units_NR_IsNull()

        m_DataQuery.AddCriteria("Size_Units_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNULL )

    End Sub
    
    ''' <summary>
    ''' NOT NULL Where method for column Size_Units_NR
    '''</summary>
    Public Sub SetWhere_Size_Units_NR_IsNotNull()

        m_DataQuery.AddCriteria("Size_Units_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.ISNOTNULL )

    End Sub
    
#End Region

#End Region
End Class
