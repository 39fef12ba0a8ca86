Imports GalriVik

''' <summary>
''' Adds filter conditions for the columns Ref_File_ID, Name_TX, Type, Value_BL, Activ_YN, Mod_DT
''' and FilePath to m_DataQuery, which comes from BaseQueryHelper. Each call adds at most one
''' condition to that shared object, so a caller makes one call per filter. Most setters skip input
''' that is Nothing, blank or unparsable, which leaves the query unchanged.
''' </summary>
Public Class V_PosRefFilesQueryHelper

    Inherits BaseQueryHelper


    ''' <summary>
    ''' Does nothing itself; any setup of m_DataQuery is left to BaseQueryHelper.
    ''' </summary>
    Public Sub New()

    End Sub

    ''' <summary>
    ''' The guard rejects Nothing, whitespace, non-numeric text and any value equal to zero. For
    ''' example, "12" adds Ref_File_ID = 12 as a Decimal, while "0", "0.0", " " and "abc" add
    ''' nothing. The Nothing test must come first, because AndAlso stops there before value.Trim
    ''' could throw.
    ''' </summary>
    Public Sub SetWhere_Ref_File_ID_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' CType turns the text into a Decimal, so the condition carries a number rather than
            ' the caller's string.
            Me.m_DataQuery.AddCriteria("Ref_File_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals setter, zero is allowed here and the raw string goes through without
    ''' conversion. For example, "0" adds Ref_File_ID greater than 0.
    ''' </summary>
    Public Sub SetWhere_Ref_File_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ref_File_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing. A list that is Nothing throws on values.Count, because there is
    ''' no null check. The list instance itself is assigned to StaticInValues, so later changes the
    ''' caller makes to it show through that criteria object. The values stay strings and are not
    ''' checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Ref_File_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Ref_File_ID"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' IsNull takes no operand, so String.Empty fills the value slot; the "Decimal" type is still
    ''' passed.
    ''' </summary>
    Public Sub SetWhere_Ref_File_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_File_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Ref_File_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_File_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Trim is used only for the blank check. The untrimmed value is what gets compared, so " abc"
    ''' keeps its leading space.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument; the plain Equals setter leaves it out.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Name_TX_Equals; the only difference is the True
    ''' flag passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Picks the operator from a code: "C" is Contains, "E" or empty is plain equals, "SW" is
    ''' StartsWith, "EW" is EndsWith and "ENC" is equals with the True flag. VB string equality
    ''' treats a Nothing QueryOption as empty, so Nothing also takes the plain-equals branch.
    ''' Matching is on the exact code, so an unknown code such as "X" adds no condition even when
    ''' value is valid.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as the Ref_File_ID list setter: an empty list is skipped, a Nothing list throws on
    ''' Count, and the caller's list instance is kept as StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Name_TX"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' String.Empty stands in as the value because a null test needs no operand.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Type follows the same string pattern as Name_TX: a Nothing or blank value is ignored, and an
    ''' untrimmed value is compared exactly.
    ''' </summary>
    Public Sub SetWhere_Type_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Type_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Type_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Type_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Type_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as SetWhere_Name_TX: "C", "E" or empty (Nothing included), "SW", "EW" and
    ''' "ENC"; any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Type(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Type", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list adds nothing and a Nothing list throws on Count; the list reference is stored
    ''' in StaticInValues as passed.
    ''' </summary>
    Public Sub SetWhere_Type_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Type"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Type_IsNull()
        Me.m_DataQuery.AddCriteria("Type", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Type_IsNotNull()
        Me.m_DataQuery.AddCriteria("Type", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    Public Sub SetWhere_Value_BL_Equals(ByVal value As String)
    End Sub


    ''' <summary>
    ''' Value_BL is only tested for null or not null here, with the data type given as "Byte()".
    ''' </summary>
    Public Sub SetWhere_Value_BL_IsNull()
        Me.m_DataQuery.AddCriteria("Value_BL", String.Empty, "Byte()", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Value_BL_IsNotNull()
        Me.m_DataQuery.AddCriteria("Value_BL", String.Empty, "Byte()", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' Activ_YN gets the same string operators as the other text columns; whatever text the caller
    ''' passes is compared, with no check of what it contains.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as the other text dispatchers; a Nothing QueryOption counts as empty and
    ''' gives plain equals.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped, and the caller's list is kept by reference as StaticInValues.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "Activ_YN"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' IsDate screens the text before CDate converts it, so unparsable input such as "n/a" adds
    ''' nothing instead of throwing. Both calls parse using the current culture.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True, so the two-argument call behaves like passing True
    ''' explicitly.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' A Nothing or blank StartValue adds nothing, whatever EndValue holds. When both values parse
    ''' as dates, the result is a Between condition. When only StartValue parses, for example when
    ''' EndValue is empty or garbage, it falls back to equality on StartValue. When StartValue does
    ''' not parse, nothing is added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        If (Not StartValue Is Nothing) AndAlso (Not String.IsNullOrEmpty(StartValue.Trim)) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' This branch fills value and Endvalue from the two parsed dates and passes
            ' TruncDateField through as TruncDate. DataType is not assigned here.
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = GalriVik.DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = GalriVik.DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Matches the single-date branch of SetWhere_Mod_DT_Range with TruncDate fixed at True, after
    ''' the same Nothing, blank and IsDate guard.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) AndAlso IsDate(value) Then
            Dim qc As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            qc.colname = "Mod_DT"
            qc.value = CDate(value)
            qc.op = GalriVik.DataqueryOps._Equals
            qc.TruncDate = True
            qc.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime directly, so no parsing or blank check applies; every call adds a
    ''' condition.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Like the GreaterThan setter, this adds a condition on every call, with no validation.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' String.Empty fills the value slot because IsNull needs no date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub


    ''' <summary>
    ''' FilePath uses the same string setters. The value is compared as given, so separators and
    ''' letter case are not normalized here.
    ''' </summary>
    Public Sub SetWhere_FilePath_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_FilePath_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_FilePath_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_FilePath_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_FilePath_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same code table as the other text dispatchers; "ENC" is the only code that reaches the last
    ''' branch.
    ''' </summary>
    Public Sub SetWhere_FilePath(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (Not String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("FilePath", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' An empty list is skipped, a Nothing list throws on Count, and the list instance is assigned
    ''' to StaticInValues unchanged.
    ''' </summary>
    Public Sub SetWhere_FilePath_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria
            qc.colname = "FilePath"
            qc.op = GalriVik.DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Passes String.Empty as the value because IsNull takes no operand.
    ''' </summary>
    Public Sub SetWhere_FilePath_IsNull()
        Me.m_DataQuery.AddCriteria("FilePath", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_FilePath_IsNotNull()
        Me.m_DataQuery.AddCriteria("FilePath", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub

  
End Class
