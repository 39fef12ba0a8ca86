' Builds filter conditions for a query over a fixed set of item columns, with one public method
' per column and comparison. Every method writes into the m_DataQuery object held by the class.
' Some do this through AddCriteria, passing a column name, a value, a type name and a DataqueryOps
' operator. Others take a criteria object from NewQueryCriteria and set its fields directly.
' String inputs that are Nothing, empty or whitespace-only add nothing, so raw form fields can be
' passed straight in; date strings are parsed with IsDate and CDate, while Date-typed parameters
' pass through unchecked. None of these methods runs the query; they only shape m_DataQuery.
Imports GalriVik

Partial Public Class V_ScaleItemsQueryHelper
    Inherits BaseQueryHelper

#Region " Queryable Properties / Methods "


#Region " Open_User Queryable Properties / Methods "


    ''' <summary>
    ''' Suffix match on Creat_BY. The trailing True argument is the same one the Contains and
    ''' StartsWith variants pass. Trim is used only for the blank test, and the untrimmed text is
    ''' what gets stored, so " ab " is matched with its spaces, while "   " adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Uses the same _Equals operator as the plain exact match. The only difference between this
    ''' method and the "E" path of SetWhere_Creat_BY is the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on a short code: "C" is contains, "E" is exact, "SW" is starts-with, "EW" is
    ''' ends-with, and "ENC" is exact with the True flag. The codes are compared case-sensitively,
    ''' so "c", "sw" or any unknown code adds no condition at all.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the where_ creat_ by_ i n_ list.
    ''' </summary>
    ''' <param name="values">The values.</param>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read without a check and Nothing raises
        ' NullReferenceException. An empty list leaves the query unchanged.
        If values.Count > 0 Then
            ' This path fills colname, op and StaticInValues on the object returned by
            ' DataQuery.NewQueryCriteria. No AddCriteria call follows, and no value or DataType is
            ' set.
            Dim criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input. String.Empty fills the value slot, and the IsNull operator carries the test.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' IsDate runs before CDate, so text such as "abc" is skipped instead of raising
    ''' InvalidCastException. Both functions parse with the current culture, so the same text can
    ''' give different days on machines with different regional settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' No truncation flag is passed here. SetWhere_Creat_DT_DateTrunc is the variant that
            ' sets TruncDate to True for the same column.
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' This two-argument overload forwards with TruncDateField set to True, so callers get
    ''' truncation unless they use the three-argument form.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A Nothing or blank start adds nothing, even when EndValue is a valid date, so an end
        ' value on its own never produces a condition.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' Both ends must parse for the between case. EndValue needs no separate blank test,
            ' because IsDate returns False for Nothing, empty and whitespace-only text.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criteria object is configured by setting its fields one by one, with no
                ' AddCriteria call. This branch sets no DataType, while the single-date branch
                ' below sets it to "DateTime".
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Creat_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Day-level equality on Creat_DT. TruncDate is always True here whatever the caller wants, and
    ''' DataType is set explicitly to "DateTime".
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            Dim criteria = Me.m_DataQuery.NewQueryCriteria()
            criteria.colname = "Creat_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub


    ''' <summary>
    ''' Takes a Date rather than a string, so there is no parsing and no blank test. A Date argument
    ''' that was never assigned arrives as Date.MinValue and is passed on unchanged.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Same shape as GreaterThan. Combining both calls on one column gives an open interval without
    ''' the truncation flag that the Range methods set.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The type name is "DateTime", but the value slot holds String.Empty, because IsNull needs no
    ''' comparison value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Mod_BY follows the same pattern as Creat_BY. This plain exact match passes no trailing flag,
    ''' unlike the Contains, StartsWith, EndsWith and EqualsNoCase variants that follow.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Substring match on Mod_BY with the True flag. Whitespace-only input is rejected, but
    ''' surrounding spaces on real input are kept.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as SetWhere_Creat_BY. An empty or Nothing QueryOption gives the
    ''' unflagged exact match, and an unrecognised code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the where_ mod_ by_ i n_ list.
    ''' </summary>
    ''' <param name="values">The values.</param>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list raises NullReferenceException on Count, and an empty list is a no-op.
        If values.Count > 0 Then
            ' The "Mod_BY" criteria is built from DataQuery.NewQueryCriteria by assignment alone.
            ' As in the other IN_List methods, no AddCriteria call follows.
            Dim criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_BY"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Blank or unparseable text such as "abc" is skipped. Parsed text is converted with CDate
    ''' under the current culture and compared without the truncation flag.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Me.m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' This overload defaults truncation to True, just as the Creat_DT version does.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        Me.SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only the start decides whether anything happens. A Nothing or blank start means no
        ' condition, whatever EndValue holds.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' A between condition is built only when both strings pass IsDate. In that case
            ' EndValue goes into Endvalue and the flag goes into TruncDate.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.Endvalue = CDate(EndValue)
                criteria.op = DataqueryOps.between
                criteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim criteria = Me.m_DataQuery.NewQueryCriteria()
                criteria.colname = "Mod_DT"
                criteria.value = CDate(StartValue)
                criteria.op = DataqueryOps._Equals
                criteria.TruncDate = TruncDateField
                criteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Forces TruncDate to True on an equality criteria for Mod_DT. It is equivalent to the Range
    ''' fallback branch called with truncation on.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then

            Dim criteria = Me.m_DataQuery.NewQueryCriteria()
            criteria.colname = "Mod_DT"
            criteria.value = CDate(value)
            criteria.op = DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"
        End If
    End Sub


    ''' <summary>
    ''' No validation is done, because Date is a value type and cannot be Nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        Me.m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The value slot is String.Empty and the operator alone carries the null test.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Activ_YN gets the full string family. This exact form passes no trailing flag, and
    ''' whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' The only difference from SetWhere_Activ_YN_Equals is the True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the other single-column SetWhere methods. For example, ("y", "C") gives a
    ''' flagged contains, ("y", "") gives the unflagged exact match, and ("y", "X") adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the where_ activ_ y n_ i n_ list.
    ''' </summary>
    ''' <param name="values">The values.</param>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' Count is read before anything else, so values must be a list, even if empty; Nothing
        ' raises NullReferenceException.
        If values.Count > 0 Then
            Dim criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Activ_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Uses "String" as the type name with an empty value, the same pattern as the other IsNull
    ''' methods.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC_TX is filtered as text with the same family of methods. The input is stored untrimmed,
    ''' so a code pasted with a trailing space keeps it in the condition.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    ''' <summary>
    ''' Prefix match on UPC_TX with the True flag, skipped for Nothing or whitespace-only input.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code table: "C" contains, "E" or empty gives exact, "SW" starts-with, "EW" ends-with, "ENC"
    ''' flagged exact. Codes are case-sensitive, and anything else adds nothing.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC_TX", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the where_ u p c_ t x_ i n_ list.
    ''' </summary>
    ''' <param name="values">The values.</param>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        ' The empty-list check keeps an IN condition from being built with no values. A Nothing
        ' list still raises NullReferenceException here.
        If values.Count > 0 Then
            Dim criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "UPC_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_UPC_TX_IsNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' UPC has its own set of methods, separate from UPC_TX. Each one writes the column name "UPC"
    ''' and nothing else.
    ''' </summary>
    Public Sub SetWhere_UPC_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_UPC_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_UPC_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    Public Sub SetWhere_UPC_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Flagged exact match. The plain Equals method above uses the same operator without the True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_UPC_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' For an empty or Nothing QueryOption, the "E" branch wins, giving the unflagged exact match
    ''' on UPC.
    ''' </summary>
    Public Sub SetWhere_UPC(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the where_ u p c_ i n_ list.
    ''' </summary>
    ''' <param name="values">The values.</param>
    Public Sub SetWhere_UPC_IN_List(ByVal values As List(Of String))
        ' The list itself is assigned to StaticInValues. No per-element blank or Nothing check is
        ' made on its entries.
        If values.Count > 0 Then
            Dim criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "UPC"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' No parameters; the IsNull operator carries the test, with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_UPC_IsNull()
        Me.m_DataQuery.AddCriteria("UPC", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_UPC_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Color is filtered with the same family of methods. This exact form is the one variant
    ''' without the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Color_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Color_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Color_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    Public Sub SetWhere_Color_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Color_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The same value with "SW" and with "EW" gives prefix and suffix matches respectively.
    ''' Lowercase codes such as "sw" are not recognised and add nothing.
    ''' </summary>
    Public Sub SetWhere_Color(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Color", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets the where_ color_ i n_ list.
    ''' </summary>
    ''' <param name="values">The values.</param>
    Public Sub SetWhere_Color_IN_List(ByVal values As List(Of String))
        ' An empty list leaves the query unchanged, and a Nothing list raises
        ' NullReferenceException on Count.
        If values.Count > 0 Then
            Dim criteria = DataQuery.NewQueryCriteria()
            criteria.colname = "Color"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Color_IsNull()
        Me.m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Adds an IsNotNull test on Color. The value slot is String.Empty because the operator needs
    ''' no comparison value.
    ''' </summary>
    Public Sub SetWhere_Color_IsNotNull()
        Me.m_DataQuery.AddCriteria("Color", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' ItemType has the string family but, unlike the other columns, no IN_List, IsNull or
    ''' IsNotNull method.
    ''' </summary>
    Public Sub SetWhere_ItemType_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_ItemType_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_ItemType_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub


    Public Sub SetWhere_ItemType_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' Differs from SetWhere_ItemType_Equals only by the trailing True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_ItemType_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same code table as the other columns: "C", "E" or empty, "SW", "EW" and "ENC". A
    ''' Nothing or blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_ItemType(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.Startswith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" reaches this branch, because the empty QueryOption was already
                ' handled by the "E" test.
                Me.m_DataQuery.AddCriteria("ItemType", value, "String", DataqueryOps._Equals, True)

            End If
        End If
    End Sub


#End Region


#End Region

End Class
