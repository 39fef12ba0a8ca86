' Builds the WHERE criteria for a payments report query by turning loosely typed input, mostly
' strings, into criteria on the inherited m_DataQuery object. Each public method targets one
' column with one operator. Most check their input first, so blank, non-numeric or unparsable
' values add nothing instead of raising. Single-value comparisons go through AddCriteria. IN
' lists, date ranges and date-truncated matches instead take the object returned by
' NewQueryCriteria and set its fields in place. Setters accumulate: calling several of them on one
' helper adds several criteria to the same query object.
Imports GalriVik

''' <summary>
''' m_DataQuery and the DataQuery member both come from BaseQueryHelper. Nothing in this class
''' creates, clears or replaces the query, so an instance keeps gathering criteria from every setter
''' called on it.
''' </summary>
Public Class V_PaymentsReportQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' The constructor does no setup of its own, so the state of m_DataQuery is left entirely to
    ''' the base class.
    ''' </summary>
    Public Sub New()

    End Sub

#Region "Define functions to set query parameters on DataQuery object through this helper"


    '/// integer fields
    Public Sub SetWhere_Pymt_ID_Equals(ByVal value As String)
        ' Blank input (Nothing, empty or only spaces) is ignored, so an unfilled search field does
        ' not restrict the report. IsNullOrEmpty is tested first so that Trim is never called on
        ' Nothing.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' Reached only when IsNumeric accepted the text and it is non-zero. AndAlso stops
                ' CDbl from throwing on text like "abc". CDec turns "12.50" into 12.5D, while "0"
                ' or "0.00" never get here and add no Pymt_ID criterion at all.
                m_DataQuery.AddCriteria("Pymt_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the equality setter, zero is allowed here, and the text goes to AddCriteria
    ''' unconverted, as a String labelled "Decimal". For example, "0" adds Pymt_ID &gt; "0", where
    ''' the equality setter would have ignored it.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_GreaterThan(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery.AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) Then
                ' Text that IsNumeric rejects, such as "abc", adds nothing and raises no error to
                ' the caller.
                m_DataQuery.AddCriteria("Pymt_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing. A Nothing list raises NullReferenceException at values.Count.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' No AddCriteria call follows: the object NewQueryCriteria returns is filled in place.
            ' No DataType is set on it, unlike the DateTime fallback paths below.
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Pymt_ID"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            ' The list reference itself is stored, not a copy, so later changes to the caller's
            ' list are seen through the criterion.
            newCrit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' The operator compares against no value, so String.Empty fills the value slot. No input is
    ''' read, so every call adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Neither null setter removes earlier criteria, so calling both IsNull and IsNotNull on one
    ''' helper adds both.
    ''' </summary>
    Public Sub SetWhere_Pymt_ID_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Pymt_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// integer fields
    Public Sub SetWhere_POS_Sale_NR_Equals(ByVal value As String)
        ' Same blank and zero rules as the Pymt_ID equality setter. "7" filters POS_Sale_NR = 7D,
        ' while "0" adds nothing.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("POS_Sale_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Zero is accepted here. AddCriteria receives the raw text, not a converted number.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_GreaterThan(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery.AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("POS_Sale_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list leaves POS_Sale_NR unfiltered rather than producing an IN with no values.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "POS_Sale_NR"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional: each call adds one more IsNull criterion on POS_Sale_NR.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' There is no input to check, so this always adds the IsNotNull criterion.
    ''' </summary>
    Public Sub SetWhere_POS_Sale_NR_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("POS_Sale_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// integer fields
    Public Sub SetWhere_Reg_Num_NR_Equals(ByVal value As String)
        ' The Trim test only decides whether to go on. IsNumeric and CDec still see the untrimmed
        ' value.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' A negative number such as "-3" is non-zero, so it passes and filters Reg_Num_NR
                ' = -3D.
                m_DataQuery.AddCriteria("Reg_Num_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A value IsNumeric rejects, such as "12a", adds nothing. One it accepts is passed on as text.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_GreaterThan(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery.AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) Then
                ' The string is labelled "Decimal" but not converted here.
                m_DataQuery.AddCriteria("Reg_Num_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List items are not checked as numbers. Whatever strings the list holds go into
    ''' StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Reg_Num_NR"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Adds the IsNull criterion with String.Empty in the value slot, the same way as the other
    ''' null setters.
    ''' </summary>
    Public Sub SetWhere_Reg_Num_NR_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Reg_Num_NR_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Reg_Num_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// datetime fields
    Public Sub SetWhere_Sale_DT_Equals(ByVal value As String)
        ' Exact DateTime equality on Sale_DT. Blank text adds nothing.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            If IsDate(value) Then
                ' IsDate guards CDate, so unparsable text is skipped instead of raising
                ' InvalidCastException. Both parse by the current culture, so the same text can
                ' give different dates under different regional settings. TruncDate is not set on
                ' this path, unlike the DateTrunc setter.
                m_DataQuery.AddCriteria("Sale_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Two-argument form: passes TruncDateField = True, so callers get truncated comparisons unless
    ''' they use the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates to the three-argument overload with truncation turned on.
        SetWhere_Sale_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' The criterion depends on which inputs parse. Two dates give Between. A parsable start with a
    ''' blank or unparsable end falls back to equality on the start. A blank start adds nothing even
    ''' when the end is a valid date. The end is never tested for blank separately, because IsDate
    ''' returns False for empty text or Nothing.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If String.IsNullOrEmpty(StartValue) OrElse StartValue.Trim = String.Empty Then
            '//do nothing
        Else
            ' Both bounds must parse for the Between branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The With block configures the object NewQueryCriteria returns. Nothing checks
                ' that the start precedes the end; the two dates are stored in the order given.
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' This branch sets value and Endvalue but leaves DataType unset, unlike the
                    ' fallback branch below.
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' Reached when the end is blank or unparsable. If the start parses, Sale_DT is
                ' filtered equal to it, with truncation as TruncDateField asks. A start that fails
                ' IsDate adds nothing.
                If IsDate(StartValue) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Sale_DT"
                        .value = CDate(StartValue)
                        .op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        ' DataType is set explicitly here to the same "DateTime" name the
                        ' AddCriteria calls use.
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same guards as the equality setter, but the criterion is built through NewQueryCriteria with
    ''' TruncDate forced to True, whatever the caller might want.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_DateTrunc(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            If IsDate(value) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Sale_DT"
                    .value = CDate(value)
                    .op = GalriVik.DataqueryOps._Equals
                    ' Truncation is fixed on. Callers who need it switchable use the Range
                    ' overload taking TruncDateField.
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date, not text, so there is no blank or parse check, and every call adds Sale_DT
    ''' &gt; value.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Setting both GreaterThan and LessThan adds two separate criteria, not one Between, so the
    ''' bounds stay exclusive comparisons and ignore the TruncDate setting.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Sale_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional IsNull on Sale_DT, with String.Empty as the unused value.
    ''' </summary>
    Public Sub SetWhere_Sale_DT_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Sale_DT_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Sale_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// string fields
    Public Sub SetWhere_Pymt_Name_TX_Equals(ByVal value As String)
        ' Plain equality uses the four-argument AddCriteria, without the trailing True the other
        ' string matchers pass. The value is not trimmed, so " abc" is sent with its leading
        ' space.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith and EndsWith each pass True as the fifth AddCriteria argument. The
    ''' value is handed over as typed; no wildcard characters are added here.
    ''' </summary>
    Public Sub SetWhere_Pymt_Name_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Pymt_Name_TX. Blank text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Pymt_Name_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Pymt_Name_TX, with the same blank guard and trailing True.
    ''' </summary>
    Public Sub SetWhere_Pymt_Name_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the plain equality setter only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Pymt_Name_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on an option code: "C" Contains, "E" plain equality, "SW" StartsWith, "EW"
    ''' EndsWith, "ENC" equality with the trailing True. Any other code, such as "X", adds no
    ''' criterion, and blank values are ignored before the code is even looked at.
    ''' </summary>
    Public Sub SetWhere_Pymt_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            ' Branches are tested top to bottom. Because the E branch already matches
            ' String.Empty, the ENC branch is reached only by "ENC" itself.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' An empty option lands here and gives plain equality. A Nothing option does too,
                ' because VB's = on strings treats Nothing as an empty string.
                m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                '//default option
                m_DataQuery.AddCriteria("Pymt_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Names in the list are used as given; no trimming or case handling is applied to the items
    ''' here.
    ''' </summary>
    Public Sub SetWhere_Pymt_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Pymt_Name_TX"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Matches rows whose Pymt_Name_TX is null. An empty string stored in the column is a value,
    ''' not a null.
    ''' </summary>
    Public Sub SetWhere_Pymt_Name_TX_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Pymt_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Pymt_Name_TX_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Pymt_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// string fields
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        ' Plain equality on Ref_Sale_Pay_CD, without the trailing True that the EqualsNoCase
        ' setter adds.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match, with the trailing True shared by the other partial matchers.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' The same text passed to this setter and to the plain equality setter differs only in the
    ''' fifth AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the Pymt_Name_TX option setter. "SW" with "AB" adds a StartsWith "AB"
    ''' criterion on Ref_Sale_Pay_CD, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String, ByVal QueryOption As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            ' Codes are compared whole, so "CONTAINS" does not select the "C" branch.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                '//default option
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Empty lists are skipped. The list reference becomes the criterion's StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Ref_Sale_Pay_CD"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on Ref_Sale_Pay_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// string fields
    Public Sub SetWhere_Card_Name_TX_Equals(ByVal value As String)
        ' Exact equality on Card_Name_TX. Whitespace-only input adds nothing.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains with the trailing True. The text, including any inner spaces, is passed as typed.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' StartsWith on Card_Name_TX with the same blank guard.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality with the trailing True, as in the other EqualsNoCase setters.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-coded matcher for Card_Name_TX. Blank values are ignored before the code is read.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            ' "E" and an empty code share one branch; only "ENC" reaches the trailing-True
            ' equality.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                '//default option
                m_DataQuery.AddCriteria("Card_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' A list with one item still produces an IN criterion, not an equality.
    ''' </summary>
    Public Sub SetWhere_Card_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Card_Name_TX"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Card_Name_TX_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Card_Name_TX_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Card_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// integer fields
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' Equality on Amnt_NR. "19.99" becomes 19.99D. A tiny value like "0.001" is non-zero and
        ' is kept, while "0" adds nothing.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' CDbl only serves the zero test; the stored value comes from CDec, which keeps
                ' decimal fractions exactly.
                m_DataQuery.AddCriteria("Amnt_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' "-5" passes IsNumeric and is sent as text for Amnt_NR &gt; "-5". Zero is accepted here,
    ''' unlike in the equality setter.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery.AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Amounts are supplied as strings; no numeric conversion is applied to the list.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Amnt_NR"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Matches rows with no Amnt_NR value. No input is involved.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Amnt_NR_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// integer fields
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Equality on Store_ID with the usual guards: blank, non-numeric or zero input adds
        ' nothing.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' "3" is converted to 3D before AddCriteria.
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on Store_ID with the raw text. "0" therefore adds Store_ID &gt; "0".
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery.AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Store IDs as strings. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Store_ID"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional IsNull on Store_ID.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_ID_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// string fields
    Public Sub SetWhere_Store_Name_TX_Equals(ByVal value As String)
        ' Exact equality on Store_Name_TX, value untrimmed.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring search on Store_Name_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-coded matcher for Store_Name_TX, following the same code table as the other text
    ''' columns.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            ' "C" is tested first, so it wins before any other branch is considered.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                '//default option
                m_DataQuery.AddCriteria("Store_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Store names are placed into StaticInValues as the caller's list object.
    ''' </summary>
    Public Sub SetWhere_Store_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Store_Name_TX"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Store_Name_TX_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Store_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// integer fields
    Public Sub SetWhere_Users_UserID_Equals(ByVal value As String)
        ' Equality on Users_UserID. A zero or blank id leaves the report unfiltered by user.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                ' IsNumeric has already accepted the text and it is non-zero, so CDec succeeds
                ' within Decimal's range.
                m_DataQuery.AddCriteria("Users_UserID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raw-text greater-than on Users_UserID; zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_GreaterThan(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            '//  Call the DataQuery.AddCriteria method, passing it parms
            '//  Note DataTypes are String, Integer, Number, DateTime, Boolean, BinaryData, Object
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Users_UserID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' User ids as strings, no per-item validation.
    ''' </summary>
    Public Sub SetWhere_Users_UserID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Users_UserID"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Users_UserID_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Users_UserID_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Users_UserID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// string fields
    Public Sub SetWhere_Name_Equals(ByVal value As String)
        ' Equality on the Name column without the trailing True.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains on Name. A value like "an" is sent unchanged, so the match relies on AddCriteria's
    ''' handling of Contains.
    ''' </summary>
    Public Sub SetWhere_Name_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-coded matcher for Name. "EW" selects EndsWith with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Name(ByVal value As String, ByVal QueryOption As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                '//default option
                m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing; a Nothing list raises at Count.
    ''' </summary>
    Public Sub SetWhere_Name_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Name"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Name", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Name", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// string fields
    Public Sub SetWhere_Doc_Num_TX_Equals(ByVal value As String)
        ' Exact equality on Doc_Num_TX. The text is not parsed as a number even if it looks like
        ' one.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Doc_Num_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Doc_Num_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Doc_Num_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Doc_Num_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-coded matcher for Doc_Num_TX, with the same five codes and the same silent skip for
    ''' unknown ones.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX(ByVal value As String, ByVal QueryOption As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                '//default option
                m_DataQuery.AddCriteria("Doc_Num_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Document numbers are matched as strings in the IN list.
    ''' </summary>
    Public Sub SetWhere_Doc_Num_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "Doc_Num_TX"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Doc_Num_TX_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Doc_Num_TX_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Doc_Num_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// datetime fields
    Public Sub SetWhere_Pay_DT_Equals(ByVal value As String)
        ' Exact DateTime equality on Pay_DT, skipped when the text is blank or fails IsDate.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Pay_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, just as the Sale_DT range overload does.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Pay_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Same decision table as the Sale_DT range. Both dates parse: Between. Only the start parses:
    ''' equality on it. A blank start: nothing.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If String.IsNullOrEmpty(StartValue) OrElse StartValue.Trim = String.Empty Then
            '//do nothing
        Else
            ' An unparsable end silently downgrades the range to a single-date match rather than
            ' rejecting the call.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Pay_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    ' Between receives the start and end in the caller's order; DataType is left
                    ' unset on this branch.
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            Else
                ' Fallback when the end is missing or unparsable, still honouring TruncDateField.
                If IsDate(StartValue) Then
                    With Me.m_DataQuery.NewQueryCriteria
                        .colname = "Pay_DT"
                        .value = CDate(StartValue)
                        .op = GalriVik.DataqueryOps._Equals
                        .TruncDate = TruncDateField
                        .DataType = "DateTime"
                    End With
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Equality on Pay_DT with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_DateTrunc(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            If IsDate(value) Then
                With Me.m_DataQuery.NewQueryCriteria
                    .colname = "Pay_DT"
                    .value = CDate(value)
                    .op = GalriVik.DataqueryOps._Equals
                    ' Fixed truncation, independent of any caller flag.
                    .TruncDate = True
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' A Date parameter, so no parsing or blank check; every call adds Pay_DT &gt; value.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' The exclusive upper bound. Combine with GreaterThan for a window, which adds two criteria.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Pay_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Unconditional IsNull on Pay_DT.
    ''' </summary>
    Public Sub SetWhere_Pay_DT_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Pay_DT_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("Pay_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub

    '/// string fields
    Public Sub SetWhere_APROVCODE_TX_Equals(ByVal value As String)
        ' Exact equality on APROVCODE_TX. The value is passed untrimmed and without the trailing
        ' True.
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring search on APROVCODE_TX with the trailing True.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_Contains(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_APROVCODE_TX_StartsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_APROVCODE_TX_EndsWith(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_APROVCODE_TX_EqualsNoCase(ByVal value As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Option-coded matcher for APROVCODE_TX. "ENC" with "x1" adds equality with the trailing True;
    ''' "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX(ByVal value As String, ByVal QueryOption As String)
        If String.IsNullOrEmpty(value) OrElse value.Trim = String.Empty Then
            '//do nothing
        Else
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                '//default option
                m_DataQuery.AddCriteria("APROVCODE_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The list is stored by reference as StaticInValues; an empty one adds no criterion.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim newCrit As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            newCrit.colname = "APROVCODE_TX"
            newCrit.op = GalriVik.DataqueryOps.InQuery
            newCrit.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_APROVCODE_TX_IsNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("APROVCODE_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Unconditional IsNotNull on APROVCODE_TX, with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_APROVCODE_TX_IsNotNull()
        '//  Call DataQuery method, passing in the values received
        m_DataQuery.AddCriteria("APROVCODE_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

#End Region

End Class
