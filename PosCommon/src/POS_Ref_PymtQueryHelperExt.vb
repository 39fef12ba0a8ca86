#Region "Imports statements"

Option Strict On
Option Explicit On
Option Infer On

Imports System
Imports GalriVik

#End Region

Partial Public Class POS_Ref_PymtQueryHelper
    Inherits BaseQueryHelper

#Region "Methods for SQL Where Clause Conditions"
    ''' <summary>
    ''' Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Equals(ByVal value As String)
        ' Null, empty or whitespace-only input adds no criterion, so blank form fields can be
        ' passed straight through. The check trims, but the untrimmed value is what goes into the
        ' filter, so " AB " keeps its spaces.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' This call has no trailing True flag. EqualsNoCase passes the same arguments plus
            ' True, and that flag is the only difference between the two.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_NotEquals(ByVal value As String)
        ' IsNullOrWhiteSpace has the same effect as the trimmed IsNullOrEmpty check in the other
        ' setters: blank input adds nothing.
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value% condition. Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' Contains, StartsWith and EndsWith all pass the same trailing True flag that
            ' EqualsNoCase passes.
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE exact value% condition. Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value condition. Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_EqualsNoCase(ByVal value As String)
        ' The same blank-input rule applies here; only the True flag sets this apart from the
        ' Equals setter.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Overloads Sub SetWhere_Ref_Sale_Pay_CD(ByVal value As String,
                                    ByVal QueryOption As String)

        ' A blank value adds nothing, whatever QueryOption holds.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            'QueryOption: E=Equal;
            '             C=Contains;
            '             SW=Starts With;
            '             EW=Ends With;
            '             ENC=Equals No Case;

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then

                ' An empty QueryOption lands here, and so does Nothing, because VB string "="
                ' treats Nothing as "". Either gives Equals without the True flag.
                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' A Nothing list throws NullReferenceException on Count. An empty list adds no criterion.
        If values.Count > 0 Then
            ' The criterion is taken from DataQuery.NewQueryCriteria and filled field by field
            ' instead of through AddCriteria.
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Ref_Sale_Pay_CD"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNull()
        ' IS NULL needs no comparison value, so String.Empty fills the value argument.
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Ref_Sale_Pay_CD]
    ''' </summary>
    Public Sub SetWhere_Ref_Sale_Pay_CD_IsNotNull()
        ' String.Empty fills the value here for the same reason; IS NOT NULL takes no operand.
        m_DataQuery.AddCriteria("Ref_Sale_Pay_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Same rule as the Ref_Sale_Pay_CD setters: null or whitespace adds nothing, and the value
        ' is matched untrimmed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Sub SetWhere_Name_TX_NotEquals(ByVal value As String)
        ' Blank input adds nothing, the same as the trimmed check used by the other setters.
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value% condition. Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The True flag here is the same one EqualsNoCase passes.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE exact value% condition. Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value condition. Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The trailing True flag is all that separates this from SetWhere_Name_TX_Equals.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Overloads Sub SetWhere_Name_TX(ByVal value As String,
                                    ByVal QueryOption As String)

        ' Blank input returns without adding, for every option code.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            'QueryOption: E=Equal;
            '             C=Contains;
            '             SW=Starts With;
            '             EW=Ends With;
            '             ENC=Equals No Case;

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then

                ' Empty and Nothing option codes both end up here as plain Equals.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' Count throws on a Nothing list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Name_TX"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        ' IS NULL takes no operand, so String.Empty is passed.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Name_TX]
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_Equals(ByVal value As String)
        ' This is a Y/N column, but any non-blank text is accepted as given, including lower-case
        ' "y".
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_NotEquals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value)) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value% condition. Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' Contains is offered on the flag column as well, with the same True flag as the other
            ' partial matches.
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' 'Y'.... Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_Is_Y()
        ' This always adds a criterion. It uses the fixed upper-case "Y" with plain Equals,
        ' without the True flag.
        m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", "Y", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' 'N'.... Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_Is_N()
        ' This always adds a criterion. It uses the fixed upper-case "N" with plain Equals,
        ' without the True flag.
        m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", "N", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' LIKE exact value% condition. Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value condition. Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' EqualsNoCase is the setter to use when the stored flag's letter case is not known.
            m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Overloads Sub SetWhere_Reg_Bal_Card_Pymt_YN(ByVal value As String,
                                    ByVal QueryOption As String)

        ' Blank input adds nothing; otherwise the option code chooses the operator.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            'QueryOption: E=Equal;
            '             C=Contains;
            '             SW=Starts With;
            '             EW=Ends With;
            '             ENC=Equals No Case;

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then

                ' An empty or Nothing option code lands here.
                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' A Nothing list throws on Count; an empty list adds no criterion.
        If values.Count > 0 Then
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Reg_Bal_Card_Pymt_YN"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_IsNull()
        ' String.Empty fills the value argument, since IS NULL compares nothing.
        m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Reg_Bal_Card_Pymt_YN]
    ''' </summary>
    Public Sub SetWhere_Reg_Bal_Card_Pymt_YN_IsNotNull()
        m_DataQuery.AddCriteria("Reg_Bal_Card_Pymt_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Creat_DT]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' IsDate and CDate both parse using the current culture, so the same string can give a
        ' different day under other regional settings. A non-date string adds nothing instead of
        ' throwing.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then

            ' TruncDate is not set on this path. SetWhere_Creat_DT_DateTrunc is the setter that
            ' forces it on.
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Creat_DT]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_NotEquals(ByVal value As String)
        ' A string that is not a date is skipped, so NotEquals never throws on bad input.
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' BETWEEN condition. Where clause condition definition on field : [Creat_DT]
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String) ' Database server date time
        ' The two-argument form always forwards True for TruncDateField.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' BETWEEN condition. Where clause condition definition on field : [Creat_DT]
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean) ' Database server date time

        ' Only StartValue is checked for blank. A Nothing EndValue is accepted because
        ' IsDate(Nothing) returns False, which leads to the single-date fallback.
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then

            ' When both strings parse, a Range criterion is built. The end is not compared with
            ' the start, so swapped dates are stored as given.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim tmpCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()

                tmpCriteria.colname = "Creat_DT"
                tmpCriteria.value = CDate(StartValue)
                tmpCriteria.Endvalue = CDate(EndValue)
                tmpCriteria.op = DataqueryOps.Between
                ' TruncDateField comes from the caller; passing False keeps the time part in the
                ' range bounds.
                tmpCriteria.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then

                ' A valid start with a missing or unparseable end falls back to Equals on the
                ' start date alone. An unparseable start adds nothing, even when the end is valid.
                Dim tmpCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tmpCriteria.colname = "Creat_DT"
                tmpCriteria.value = CDate(StartValue)
                tmpCriteria.op = DataqueryOps._Equals
                tmpCriteria.TruncDate = TruncDateField
                tmpCriteria.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Creat_DT]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        ' Trunc Dates in SQL to ignore time portion
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            ' This is the same Equals criterion as the range fallback, but with TruncDate always
            ' True.
            If (IsDate(value)) Then
                Dim tmpCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tmpCriteria.colname = "Creat_DT"
                tmpCriteria.value = CDate(value)
                tmpCriteria.op = DataqueryOps._Equals
                tmpCriteria.TruncDate = True
                tmpCriteria.DataType = "DateTime"
            End If

        End If

    End Sub

    ''' <summary>
    ''' &gt; condition. Where clause condition definition on field : [Creat_DT]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' DateTime is a value type, so there is no blank check. Every call adds a criterion,
        ' DateTime.MinValue included.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' &lt; condition. Where clause condition definition on field : [Creat_DT]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' There is no validation, so any DateTime, including MinValue, becomes a criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Creat_DT]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' IS NULL takes no comparison value, so String.Empty is passed even though the data type
        ' is DateTime.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Creat_DT]
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' String.Empty fills the value argument for the same reason as IsNull.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Same blank-input rule as the other text columns; the value is matched untrimmed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_NotEquals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value% condition. Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE exact value% condition. Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' This passes the True flag shared by all partial-match setters.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value condition. Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The trailing True flag is all that separates this from SetWhere_Creat_BY_Equals.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Overloads Sub SetWhere_Creat_BY(ByVal value As String,
                                    ByVal QueryOption As String)

        ' Blank input adds nothing, whatever the option code.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            'QueryOption: E=Equal;
            '             C=Contains;
            '             SW=Starts With;
            '             EW=Ends With;
            '             ENC=Equals No Case;

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then

                ' An empty or Nothing option code lands here as plain Equals.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' Count throws on a Nothing list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Creat_BY"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' String.Empty fills the value because IS NULL has no operand.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Creat_BY]
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Mod_DT]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' Date parsing follows the current culture. A non-date string adds nothing.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then

            ' TruncDate is left unset here; SetWhere_Mod_DT_DateTrunc sets it.
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)

        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Mod_DT]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_NotEquals(ByVal value As String)
        ' A string that is not a date is skipped rather than passed to CDate.
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsDate(value)) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' BETWEEN condition. Where clause condition definition on field : [Mod_DT]
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String) ' Database server date time
        ' The two-argument form defaults TruncDateField to True.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' BETWEEN condition. Where clause condition definition on field : [Mod_DT]
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean) ' Database server date time

        ' Only StartValue is tested for blank. A Nothing EndValue just fails IsDate and leads to
        ' the single-date fallback.
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then

            ' Both dates must parse for a Range. The start and end are not ordered or swapped
            ' here.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                Dim tmpCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()

                tmpCriteria.colname = "Mod_DT"
                tmpCriteria.value = CDate(StartValue)
                tmpCriteria.Endvalue = CDate(EndValue)
                tmpCriteria.op = DataqueryOps.Between
                ' TruncDateField comes from the caller; False keeps the time part.
                tmpCriteria.TruncDate = TruncDateField

            ElseIf (IsDate(StartValue)) Then

                ' A valid start with an invalid or missing end gives Equals on the start date
                ' only. An invalid start adds nothing.
                Dim tmpCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tmpCriteria.colname = "Mod_DT"
                tmpCriteria.value = CDate(StartValue)
                tmpCriteria.op = DataqueryOps._Equals
                tmpCriteria.TruncDate = TruncDateField
                tmpCriteria.DataType = "DateTime"

            End If

        End If

    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Mod_DT]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        ' Trunc Dates in SQL to ignore time portion
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            ' This is the same as the range fallback, but with TruncDate always True.
            If (IsDate(value)) Then
                Dim tmpCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                tmpCriteria.colname = "Mod_DT"
                tmpCriteria.value = CDate(value)
                tmpCriteria.op = DataqueryOps._Equals
                tmpCriteria.TruncDate = True
                tmpCriteria.DataType = "DateTime"
            End If

        End If

    End Sub

    ''' <summary>
    ''' &gt; condition. Where clause condition definition on field : [Mod_DT]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' DateTime cannot be Nothing, so a criterion is always added.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' &lt; condition. Where clause condition definition on field : [Mod_DT]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' There is no check on the value, so MinValue or MaxValue pass through as given.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Mod_DT]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' IS NULL needs no value; String.Empty is passed with the DateTime type.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Mod_DT]
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Blank input adds nothing; the untrimmed value is matched.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_NotEquals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value% condition. Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE exact value% condition. Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' This uses the same True flag as Contains and EndsWith.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value condition. Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' Only the True flag separates this from SetWhere_Mod_BY_Equals.
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Overloads Sub SetWhere_Mod_BY(ByVal value As String,
                                    ByVal QueryOption As String)

        ' Blank input returns without adding, for every option code.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            'QueryOption: E=Equal;
            '             C=Contains;
            '             SW=Starts With;
            '             EW=Ends With;
            '             ENC=Equals No Case;

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then

                ' An empty or Nothing option code is handled here.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' A Nothing list throws on Count; an empty list adds nothing.
        If values.Count > 0 Then
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Mod_BY"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        ' String.Empty fills the value because IS NULL has no operand.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Mod_BY]
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' This flag column accepts any non-blank text as given; Is_Y and Is_N give the fixed
        ' upper-case letters.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_NotEquals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value% condition. Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' 'Y'.... Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Is_Y()
        ' This always adds Equals "Y", upper case, without the True flag.
        m_DataQuery.AddCriteria("Activ_YN", "Y", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' 'N'.... Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Is_N()
        ' This always adds Equals "N", upper case, without the True flag.
        m_DataQuery.AddCriteria("Activ_YN", "N", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' LIKE exact value% condition. Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value condition. Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' EqualsNoCase is the setter to use when the flag's letter case may vary.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Overloads Sub SetWhere_Activ_YN(ByVal value As String,
                                    ByVal QueryOption As String)

        ' Blank input adds nothing; otherwise the option code picks the operator.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            'QueryOption: E=Equal;
            '             C=Contains;
            '             SW=Starts With;
            '             EW=Ends With;
            '             ENC=Equals No Case;

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then

                ' An empty or Nothing option code lands here.
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' Count throws on a Nothing list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Activ_YN"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' String.Empty fills the value because IS NULL compares nothing.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Activ_YN]
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' = condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_Equals(ByVal value As String)
        ' IsNumeric gates the conversions, so text such as "abc" adds nothing instead of throwing.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then

            ' Zero means no filter here: "0" or "0.00" adds nothing. NotEquals below does accept
            ' zero.
            If (CDbl(value) <> 0) Then
                ' A numeric string beyond the Decimal range, such as "1E30", passes IsNumeric and
                ' CDbl but makes CDec throw OverflowException.
                m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_NotEquals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value) AndAlso IsNumeric(value)) Then
            ' Zero is allowed here, so "0" adds a <> 0 criterion. CDec throws OverflowException
            ' for values beyond the Decimal range.
            m_DataQuery.AddCriteria("Accounting_Item_ID", CDec(value), "Decimal", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' &gt; condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThan(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then
            ' The raw string is passed as the value, not a converted Decimal, with data type
            ' "Decimal".
            m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' &gt;= condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_GreaterThanOrEqualTo(ByVal value As Decimal)

        ' The parameter is a Decimal, so there is no parsing and no zero or blank check. Every
        ' call adds a criterion.
        m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)

    End Sub

    ''' <summary>
    ''' &lt; condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_LessThan(ByVal value As Decimal)
        ' Every call adds a criterion, since a Decimal cannot be blank.
        m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' &lt;= condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_LessThanOrEqualTo(ByVal value As Decimal)
        ' There is no range or zero check; the Decimal is passed as given.
        m_DataQuery.AddCriteria("Accounting_Item_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    ''' <remarks>Use SetWhere_Accounting_Item_ID_In instead</remarks>
    <Obsolete("Use SetWhere_Accounting_Item_ID_In instead")>
    Public Sub SetWhere_Accounting_Item_ID_IN_List(ByVal values As System.Collections.Generic.List(Of String))
        ' T is inferred as String, so this forwards to the generic In method unchanged.
        SetWhere_Accounting_Item_ID_In(values)
    End Sub

    ''' <summary>
    ''' In (list of values) condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    ''' <typeparam name="T">String or Decimal</typeparam>
    ''' <param name="values">List of String or Decimal</param>
    Public Sub SetWhere_Accounting_Item_ID_In(Of T)(ByVal values As IEnumerable(Of T))

        ' Nothing or an empty sequence adds no criterion. Any is the LINQ extension on
        ' IEnumerable(Of T).
        If values IsNot Nothing AndAlso
           values.Any Then
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tmpCriteria.colname = "Accounting_Item_ID"
            tmpCriteria.op = DataqueryOps.InQuery
            ' DataType is "String" whatever T is, because every element is stored through
            ' ToString.
            tmpCriteria.DataType = "String"
            ' The list is cleared first so that only the elements of values end up in it.
            tmpCriteria.StaticInValues.Clear()
            For Each value As T In values
                ' Nothing and DBNull elements are skipped; if every element is skipped, the list
                ' stays empty. For a value-type T the IsNot Nothing test always passes.
                If value IsNot Nothing AndAlso
                   Not IsDBNull(value) Then
                    ' ToString follows the current culture. {1D, 2.5D} gives "1" and "2.5", but
                    ' 2.5D becomes "2,5" under a comma-decimal culture.
                    tmpCriteria.StaticInValues.Add(value.ToString)
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_IsNull()
        ' IS NULL takes no value, so String.Empty is passed with the Decimal type.
        m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Accounting_Item_ID]
    ''' </summary>
    Public Sub SetWhere_Accounting_Item_ID_IsNotNull()
        ' String.Empty fills the value because IS NOT NULL compares nothing.
        m_DataQuery.AddCriteria("Accounting_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_Equals(ByVal value As String)
        ' Any non-blank text is accepted on this flag column, matched as given.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_NotEquals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value)) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value% condition. Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' 'Y'.... Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_Is_Y()
        ' This always adds Equals "Y", upper case, with no input check.
        m_DataQuery.AddCriteria("Created_By_Accounting_YN", "Y", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' 'N'.... Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_Is_N()
        ' This always adds Equals "N", upper case, with no input check.
        m_DataQuery.AddCriteria("Created_By_Accounting_YN", "N", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' LIKE exact value% condition. Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value condition. Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' Only the trailing True flag separates this from the Equals setter.
            m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Overloads Sub SetWhere_Created_By_Accounting_YN(ByVal value As String,
                                    ByVal QueryOption As String)

        ' Blank input adds nothing, whatever the option code.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            'QueryOption: E=Equal;
            '             C=Contains;
            '             SW=Starts With;
            '             EW=Ends With;
            '             ENC=Equals No Case;

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then

                ' An empty or Nothing option code lands here.
                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Created_By_Accounting_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' Count throws on a Nothing list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Created_By_Accounting_YN"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_IsNull()
        ' String.Empty fills the value because IS NULL has no operand.
        m_DataQuery.AddCriteria("Created_By_Accounting_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Created_By_Accounting_YN]
    ''' </summary>
    Public Sub SetWhere_Created_By_Accounting_YN_IsNotNull()
        m_DataQuery.AddCriteria("Created_By_Accounting_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_Equals(ByVal value As String)
        ' Any non-blank text is accepted on this flag column, untrimmed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_NotEquals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value)) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value% condition. Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' 'Y'.... Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_Is_Y()
        ' This always adds Equals "Y", upper case, with no input check.
        m_DataQuery.AddCriteria("Invoice_Supported_YN", "Y", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' 'N'.... Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_Is_N()
        ' This always adds Equals "N", upper case, with no input check.
        m_DataQuery.AddCriteria("Invoice_Supported_YN", "N", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' LIKE exact value% condition. Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value condition. Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' Only the True flag separates this from the Equals setter.
            m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Overloads Sub SetWhere_Invoice_Supported_YN(ByVal value As String,
                                    ByVal QueryOption As String)

        ' Blank input adds nothing; otherwise the option code picks the operator.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            'QueryOption: E=Equal;
            '             C=Contains;
            '             SW=Starts With;
            '             EW=Ends With;
            '             ENC=Equals No Case;

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then

                ' An empty or Nothing option code lands here.
                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Invoice_Supported_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' Count throws on a Nothing list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Invoice_Supported_YN"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_IsNull()
        ' String.Empty fills the value because IS NULL compares nothing.
        m_DataQuery.AddCriteria("Invoice_Supported_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Invoice_Supported_YN]
    ''' </summary>
    Public Sub SetWhere_Invoice_Supported_YN_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_Supported_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_Equals(ByVal value As String)
        ' Any non-blank text is accepted on this flag column, untrimmed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' &lt;&gt; condition. Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_NotEquals(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrWhiteSpace(value)) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps.NotEqual)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value% condition. Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_Contains(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' 'Y'.... Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_Is_Y()
        ' This always adds Equals "Y", upper case, with no input check.
        m_DataQuery.AddCriteria("Custom_Payment_YN", "Y", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' 'N'.... Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_Is_N()
        ' This always adds Equals "N", upper case, with no input check.
        m_DataQuery.AddCriteria("Custom_Payment_YN", "N", "String", DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' LIKE exact value% condition. Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' LIKE %exact value condition. Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_EqualsNoCase(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' Only the True flag separates this from the Equals setter.
            m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Overloads Sub SetWhere_Custom_Payment_YN(ByVal value As String,
                                    ByVal QueryOption As String)

        ' Blank input adds nothing, whatever the option code.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then

            'QueryOption: E=Equal;
            '             C=Contains;
            '             SW=Starts With;
            '             EW=Ends With;
            '             ENC=Equals No Case;

            If (QueryOption = "C") Then

                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps.Contains, True)

            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then

                ' An empty or Nothing option code lands here.
                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps._Equals)

            ElseIf (QueryOption = "SW") Then

                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps.StartsWith, True)

            ElseIf (QueryOption = "EW") Then

                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps.EndsWith, True)

            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then

                m_DataQuery.AddCriteria("Custom_Payment_YN", value, "String", DataqueryOps._Equals, True)

            End If

        End If

    End Sub

    ''' <summary>
    ''' IN (list of values) condition. Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_IN_List(ByVal values As System.Collections.Generic.List(Of String))

        ' Count throws on a Nothing list; an empty list adds nothing.
        If values.Count > 0 Then
            Dim tmpCriteria As DataQueryCriteria = Me.DataQuery.NewQueryCriteria()
            tmpCriteria.colname = "Custom_Payment_YN"
            tmpCriteria.op = DataqueryOps.InQuery
            tmpCriteria.StaticInValues = values
        End If

    End Sub

    ''' <summary>
    ''' IS NULL condition. Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_IsNull()
        ' String.Empty fills the value because IS NULL has no operand.
        m_DataQuery.AddCriteria("Custom_Payment_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' IS NOT NULL condition. Where clause condition definition on field : [Custom_Payment_YN]
    ''' </summary>
    Public Sub SetWhere_Custom_Payment_YN_IsNotNull()
        m_DataQuery.AddCriteria("Custom_Payment_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

#End Region
End Class
