' Builds the WHERE conditions of a warehouse query, with one public setter for each column and
' comparison. Each setter turns caller input into a criterion on the data query held by the base
' class. Text setters skip Nothing or blank input, numeric setters also require IsNumeric and
' convert with CDec, and date setters require IsDate and convert with CDate, so most unusable
' input is dropped without an error. Scalar setters go through m_DataQuery.AddCriteria with a
' column name, a value, a type name and a DataqueryOps operator. List and range setters instead
' take a criterion from NewQueryCriteria and fill in its fields.
Imports GalriVik

''' <summary>
''' Declares no fields of its own. Every setter works on query state inherited from BaseQueryHelper,
''' through either m_DataQuery or the DataQuery property. None of them returns a value, so a caller
''' is not told when input was skipped.
''' </summary>
Public Class WarehouseQueryHelper
    Inherits BaseQueryHelper

#Region " Col: Warehouse_ID "
    ''' <summary>
    ''' Adds an equality filter on Warehouse_ID only for input that is non-blank and numeric;
    ''' Nothing, "", "   " and "abc" all return without touching the query. AndAlso stops at the
    ''' Nothing test, which keeps value.Trim from being called on a null reference.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' CDbl makes "0", "0.00" and "-0" all compare equal to zero, so none of them becomes a
            ' filter. Input of "12" passes this line and goes on to the criterion.
            If CDbl(value) = 0 Then Return 'don't send 0 
            ' CDec converts the checked text, so " 42 " is sent as Decimal 42. Text that IsNumeric
            ' accepts but that lies beyond the Decimal range, such as "1E30", makes CDec throw
            ' here.
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Differs from the Equals setter in two ways: there is no zero check, and the original string
    ''' is passed instead of a Decimal. Input "0" therefore yields a GreaterThan criterion holding
    ''' the text "0" with the type name "Decimal".
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Filters Warehouse_ID against a fixed list of strings. An empty list adds nothing. A Nothing
    ''' list raises NullReferenceException, because Count is read directly.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            ' The criterion comes from NewQueryCriteria through the DataQuery property and is
            ' filled in place, with no AddCriteria call after it. Unlike the scalar setters, no
            ' DataType is assigned and the entries are not checked with IsNumeric, so a list
            ' holding "5" and "x" is passed through as given.
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Warehouse_ID"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' An IS NULL test needs no operand, so String.Empty fills the value slot while "Decimal" still
    ''' names the column type.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Has no guard, so every call reaches AddCriteria, the same as the null test above.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Warehouse_Name_TX "
    ''' <summary>
    ''' Exact match on the name. Trim is used only to test for blankness, so "  Main " is sent with
    ''' its surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match. Compared with the Equals setter, it passes a fifth argument of True, which
    ''' the other pattern setters and the EqualsNoCase variant also pass.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the name, with the same blank guard and trailing True as Contains; only the
    ''' DataqueryOps value differs.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match; it differs from StartsWith only in the operator passed.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_Warehouse_Name_TX_Equals, and the trailing True
    ''' argument is the only thing that separates the two calls.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the operator from a short code: "C" is contains, "E" or empty is exact equals, "SW"
    ''' is starts-with, "EW" is ends-with, and "ENC" is equals with the True flag. The value guard
    ''' runs once before any branch, so a blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Branches are tested top to bottom and the first match wins. For value "North" with
            ' option "SW", only the StartsWith criterion is added.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fixed-list filter on the name. Each string is used as given, with no per-entry trim or blank
    ''' check, so a list of "A" and " " carries both entries.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Warehouse_Name_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the name; it needs no input, so there is nothing to validate.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the name, called unconditionally like its null counterpart.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Warehouse_Address_ID "
    ''' <summary>
    ''' Equality filter on the address key behind the numeric guard. Input "7" adds
    ''' Warehouse_Address_ID equal to 7, while "seven" is dropped by IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Address_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The zero check comes after IsNumeric, so CDbl only ever sees text that IsNumeric has
            ' accepted. That order keeps input like "abc" from throwing a conversion error on this
            ' line.
            If CDbl(value) = 0 Then Return 'don't send 0 
            m_DataQuery.AddCriteria("Warehouse_Address_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the address key. Here "0" is allowed and passed as text, whereas the Equals
    ''' setter drops it.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Address_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_Address_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Fixed-list filter on the address key. A list of one entry still goes through InQuery rather
    ''' than _Equals, and an empty list leaves the query unchanged.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Address_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            ' Only colname, op and StaticInValues are assigned on the returned criterion; every
            ' other field keeps whatever NewQueryCriteria gave it.
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Warehouse_Address_ID"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the address key, passing an empty value and the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Address_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Address_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the address key. It is the only setter here that matches any set key,
    ''' because the Equals setter can never filter on zero.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Address_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Address_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Warehouse_Phone_ID "
    ''' <summary>
    ''' Uses the same guard chain as the other ID columns: Nothing and blank input stop at the first
    ''' two tests, and non-numeric text stops at IsNumeric.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Phone_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' "0.000" counts as zero after CDbl, so it is dropped too. "0.001" is not zero, so it
            ' passes.
            If CDbl(value) = 0 Then Return 'don't send 0 
            ' The Decimal from CDec keeps fractional input, so "3.5" is sent as 3.5 rather than
            ' being rounded to a whole key.
            m_DataQuery.AddCriteria("Warehouse_Phone_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the phone key, with the raw text as the value and no zero check.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Phone_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_Phone_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List filter on the phone key. IsNumeric is not applied to the entries, so a mixed list is
    ''' passed through whole.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Phone_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            ' Built the same way as the other list setters: obtain a criterion from
            ' DataQuery.NewQueryCriteria, then assign the column, operator and values.
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Warehouse_Phone_ID"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the phone key.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Phone_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Phone_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the phone key.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Phone_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Phone_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Warehouse_Fax_ID "
    ''' <summary>
    ''' Equality on the fax key. Whitespace-only input such as "  " is caught by the Trim test
    ''' before IsNumeric runs.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Fax_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Negative input is kept: "-4" converts to -4, which is not zero, so it becomes a
            ' filter.
            If CDbl(value) = 0 Then Return 'don't send 0 
            ' Sends the converted Decimal with the type name "Decimal", as the other ID Equals
            ' setters do.
            m_DataQuery.AddCriteria("Warehouse_Fax_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike its Equals sibling, this setter has no zero check, so a greater-than with "0" still
    ''' adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Fax_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_Fax_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List filter on the fax key. Entries are neither converted nor checked, unlike the
    ''' single-value Equals setter.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Fax_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Warehouse_Fax_ID"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the fax key.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Fax_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Fax_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the fax key.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Fax_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Fax_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Directions_TX "
    ''' <summary>
    ''' Exact match on the directions text, passing the input untrimmed.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains search on the directions. The value is passed on without any escaping of its own.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix search on the directions, with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix search on the directions, with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Same operator as the Equals setter, plus the True argument.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Operator chosen by code. Tracing value "gate": "EW" adds EndsWith with True, "ENC" adds
    ''' _Equals with True, and "E" adds _Equals with no fifth argument.
    ''' </summary>
    Public Sub SetWhere_Directions_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The first branch test only runs after the value passed the blank guard, so a blank
            ' value with "C" adds nothing.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Directions_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on the directions. Like the other list setters, it assigns no DataType.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Directions_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the directions.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_IsNull()
        m_DataQuery.AddCriteria("Directions_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the directions.
    ''' </summary>
    Public Sub SetWhere_Directions_TX_IsNotNull()
        m_DataQuery.AddCriteria("Directions_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Notes_TX "
    ''' <summary>
    ''' Exact match on the notes. The value is sent as typed, including any surrounding spaces.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring search on the notes, with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix search on the notes.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix search on the notes.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Exact match on the notes with the trailing True argument; otherwise the same call as
    ''' SetWhere_Notes_TX_Equals.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven search on the notes. "C" with value "fragile" adds a Contains criterion, while
    ''' "c" is not one of the listed codes under a plain string comparison and adds nothing.
    ''' </summary>
    Public Sub SetWhere_Notes_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Only one criterion is added per call, because the branches form a single If/ElseIf
            ' chain.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Notes_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on the notes, passing the caller's list to StaticInValues as it stands.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Notes_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the notes.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the notes.
    ''' </summary>
    Public Sub SetWhere_Notes_TX_IsNotNull()
        m_DataQuery.AddCriteria("Notes_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Creat_DT "
    ''' <summary>
    ''' Equality on the creation date when IsDate accepts the text. CDate parses with the current
    ''' culture, so the same text can produce different dates under different regional settings.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' The two-argument form forwards to the three-argument overload with TruncDateField True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Builds a Between criterion when both ends parse as dates, and falls back to equality on the
    ''' start alone when only the start parses. It adds nothing when the start is blank or not a
    ''' date, even if the end is valid.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)


        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate(Nothing) returns False, so a missing end value drops to the ElseIf branch and
            ' filters on the start date only.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' This Between branch sets no DataType, while the single-date branch below sets
                ' "DateTime". The start and end are not reordered, so an end earlier than the
                ' start is passed as given.
                Dim tempDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                tempDQC.colname = "Creat_DT"
                tempDQC.value = CDate(StartValue)
                tempDQC.Endvalue = CDate(EndValue)
                tempDQC.op = DataqueryOps.Between
                ' TruncDate takes the caller's flag, which is True when the two-argument overload
                ' was used.
                tempDQC.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim tempDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                tempDQC.colname = "Creat_DT"
                tempDQC.value = CDate(StartValue)
                tempDQC.op = DataqueryOps._Equals
                tempDQC.TruncDate = TruncDateField
                ' The single-date branch names the type explicitly, matching what
                ' SetWhere_Creat_DT_Equals passes through AddCriteria.
                tempDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the same criterion as the single-date branch of Range, except that TruncDate is
    ''' always True whatever the caller wants.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim tempDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            tempDQC.colname = "Creat_DT"
            tempDQC.value = CDate(value)
            tempDQC.op = DataqueryOps._Equals
            tempDQC.TruncDate = True
            tempDQC.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Takes a DateTime, so nothing is parsed or guarded; even a default DateTime passed by a
    ''' caller becomes a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than on the creation date. Together with the greater-than setter it bounds the date
    ''' from both sides without using Between.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on the creation date, with an empty value and the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the creation date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Creat_BY "
    ''' <summary>
    ''' Exact match on the creating user's text, sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the creating user, with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the creating user.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the creating user.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the creating user, with the True argument added to the _Equals operator.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the creating user. A Nothing or empty code gives a plain _Equals, the
    ''' same result as calling SetWhere_Creat_BY_Equals.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The codes are compared whole, so "CS" matches none of them and nothing is added.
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

    ''' <summary>
    ''' List filter on the creating user. Duplicate entries are not removed here.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Creat_BY"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the creating user.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the creating user.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Mod_DT "
    ''' <summary>
    ''' Equality on the modification date, guarded by IsDate so that "n/a" is dropped rather than
    ''' making CDate throw.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Defaults TruncDateField to True by calling the three-argument overload.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Uses the same decision table as the creation-date range: both ends valid gives Between, only
    ''' the start valid gives _Equals on the start, and a blank or invalid start gives nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)


        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' The end value is not tested for blankness before IsDate; IsDate returns False for ""
            ' as well as for Nothing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The returned criterion is filled in place and nothing more is done with it after
                ' the assignments.
                Dim tempDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                tempDQC.colname = "Mod_DT"
                tempDQC.value = CDate(StartValue)
                tempDQC.Endvalue = CDate(EndValue)
                tempDQC.op = DataqueryOps.Between
                ' The Between branch leaves DataType unset, unlike the ElseIf branch below.
                tempDQC.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim tempDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                tempDQC.colname = "Mod_DT"
                tempDQC.value = CDate(StartValue)
                tempDQC.op = DataqueryOps._Equals
                tempDQC.TruncDate = TruncDateField
                tempDQC.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Single-date match on the modification date with TruncDate forced to True.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            Dim tempDQC As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            tempDQC.colname = "Mod_DT"
            tempDQC.value = CDate(value)
            tempDQC.op = DataqueryOps._Equals
            tempDQC.TruncDate = True
            tempDQC.DataType = "DateTime"
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the modification date. There is no validation, because the parameter is
    ''' already a DateTime.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Less-than on the modification date. Pairing it with the greater-than setter adds two
    ''' separate criteria rather than one Between.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Null test on the modification date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the modification date.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Mod_BY "
    ''' <summary>
    ''' Exact match on the modifying user's text.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the modifying user.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the modifying user.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the modifying user.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the modifying user with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the modifying user. Value "ops" with "SW" adds a StartsWith criterion
    ''' with True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The value guard above applies to every branch, while the code itself is never
            ' trimmed, so " C" does not select Contains.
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

    ''' <summary>
    ''' List filter on the modifying user.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Mod_BY"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the modifying user.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the modifying user.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Activ_YN "
    ''' <summary>
    ''' Exact match on Activ_YN. The column is handled as free text, with the full set of pattern
    ''' setters.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Activ_YN with the trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on Activ_YN, using the same five codes as the other text columns.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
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

    ''' <summary>
    ''' List filter on Activ_YN. A list of "Y" and "N" is passed as given.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Activ_YN"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Address_TX "
    ''' <summary>
    ''' Exact match on the address text.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the address text.
    ''' </summary>
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the address text.
    ''' </summary>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the address text.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the address text with the True argument.
    ''' </summary>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the address text. "EW" with value "Road" adds a single EndsWith
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Address_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on the address text.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Address_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the address text.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the address text.
    ''' </summary>
    Public Sub SetWhere_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: City_TX "
    ''' <summary>
    ''' Exact match on the city.
    ''' </summary>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the city.
    ''' </summary>
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the city.
    ''' </summary>
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the city.
    ''' </summary>
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the city with the True argument.
    ''' </summary>
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the city. An empty code gives the exact match without the True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("City_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on the city, with no DataType set.
    ''' </summary>
    Public Sub SetWhere_City_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "City_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the city.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the city.
    ''' </summary>
    Public Sub SetWhere_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: State_TX "
    ''' <summary>
    ''' Exact match on the state text.
    ''' </summary>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the state text.
    ''' </summary>
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the state text.
    ''' </summary>
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the state text.
    ''' </summary>
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the state text with the True argument.
    ''' </summary>
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the state text. "ENC" is the only code that adds the True argument to
    ''' an _Equals criterion.
    ''' </summary>
    Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("State_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on the state text.
    ''' </summary>
    Public Sub SetWhere_State_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "State_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the state text.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the state text.
    ''' </summary>
    Public Sub SetWhere_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Zip_TX "
    ''' <summary>
    ''' Exact match on the zip text. Because the column is handled as a string, "02134" keeps its
    ''' leading zero instead of being read as a number.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the zip text.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the zip text, so "021" with this setter covers every value beginning with
    ''' those digits.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the zip text.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the zip text with the True argument.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the zip text; no numeric check is applied to the value.
    ''' </summary>
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Zip_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on the zip text.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Zip_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the zip text.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the zip text.
    ''' </summary>
    Public Sub SetWhere_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Country_TX "
    ''' <summary>
    ''' Exact match on the country text.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the country text.
    ''' </summary>
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the country text.
    ''' </summary>
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the country text.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the country text with the True argument.
    ''' </summary>
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the country text. Any code outside the five listed leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Country_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on the country text.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Country_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the country text.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the country text.
    ''' </summary>
    Public Sub SetWhere_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Phone_TX "
    ''' <summary>
    ''' Exact match on the phone text, which is compared as a string, so formatting characters in
    ''' the input are part of the value.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the phone text. A fragment such as "555" is passed with the True
    ''' argument.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the phone text.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the phone text.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the phone text with the True argument.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the phone text.
    ''' </summary>
    Public Sub SetWhere_Phone_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Phone_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on the phone text.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Phone_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the phone text.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_IsNull()
        m_DataQuery.AddCriteria("Phone_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the phone text.
    ''' </summary>
    Public Sub SetWhere_Phone_TX_IsNotNull()
        m_DataQuery.AddCriteria("Phone_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Fax "
    ''' <summary>
    ''' Exact match on the Fax column. It is handled as text here, unlike Warehouse_Fax_ID, which
    ''' gets the numeric guard and the zero skip.
    ''' </summary>
    Public Sub SetWhere_Fax_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Fax.
    ''' </summary>
    Public Sub SetWhere_Fax_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Fax.
    ''' </summary>
    Public Sub SetWhere_Fax_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Fax.
    ''' </summary>
    Public Sub SetWhere_Fax_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Fax with the True argument.
    ''' </summary>
    Public Sub SetWhere_Fax_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on Fax.
    ''' </summary>
    Public Sub SetWhere_Fax(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Fax", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on Fax.
    ''' </summary>
    Public Sub SetWhere_Fax_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Fax"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Fax.
    ''' </summary>
    Public Sub SetWhere_Fax_IsNull()
        m_DataQuery.AddCriteria("Fax", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on Fax.
    ''' </summary>
    Public Sub SetWhere_Fax_IsNotNull()
        m_DataQuery.AddCriteria("Fax", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Default_Warehouse_Location_ID "
    ''' <summary>
    ''' Equality on the default location key behind the numeric guard.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Input "0" or "0.0" stops here, so callers cannot filter for a zero default location
            ' through this setter.
            If CDbl(value) = 0 Then Return 'don't send 0 
            ' CDec turns "15" into Decimal 15 before it is passed with the type name "Decimal".
            m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the default location key, passing the checked text without conversion.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List filter on the default location key. Entries are strings and are not converted to
    ''' Decimal.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Default_Warehouse_Location_ID"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the default location key.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the default location key.
    ''' </summary>
    Public Sub SetWhere_Default_Warehouse_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Default_Warehouse_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Accounting_Dept_ID "
    ''' <summary>
    ''' Equality on the accounting department key; Nothing, blank and non-numeric input are all
    ''' ignored.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Zero is skipped after conversion to Double, so "00" is treated the same as "0".
            If CDbl(value) = 0 Then Return 'don't send 0 
            ' The filter value is the Decimal from CDec, not the caller's string.
            m_DataQuery.AddCriteria("Accounting_Dept_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the department key, keeping the caller's string as the value.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Accounting_Dept_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List filter on the department key.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Accounting_Dept_ID"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the department key.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IsNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the department key.
    ''' </summary>
    Public Sub SetWhere_Accounting_Dept_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Dept_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Account_Set_ID "
    ''' <summary>
    ''' Equality on the account set key behind the numeric guard.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Input "0" returns before any criterion is built, so the query keeps whatever
            ' conditions it already had.
            If CDbl(value) = 0 Then Return 'don't send 0 
            ' Sends the Decimal from CDec, so " 9 " becomes 9.
            m_DataQuery.AddCriteria("Account_Set_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Greater-than on the account set key, with no zero check.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Account_Set_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' List filter on the account set key.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IN_List(ByVal values As List(Of String))

        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Account_Set_ID"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the account set key.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the account set key.
    ''' </summary>
    Public Sub SetWhere_Account_Set_ID_IsNotNull()
        m_DataQuery.AddCriteria("Account_Set_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Warehouse_Mailing_Name_TX "
    ''' <summary>
    ''' Exact match on the mailing name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on the mailing name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on the mailing name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on the mailing name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on the mailing name with the True argument.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on the mailing name. "C" with "Depot" adds one Contains criterion.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on the mailing name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Warehouse_Mailing_Name_TX"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on the mailing name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on the mailing name.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Mailing_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Mailing_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
#Region " Col: Web_Location_ID "
    ''' <summary>
    ''' Exact match on Web_Location_ID. Despite the _ID suffix, this column takes the text path:
    ''' there is no IsNumeric check and no zero skip, so "0" is sent as the string "0".
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Substring match on Web_Location_ID, a pattern search that the numeric ID columns do not
    ''' offer.
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    ''' <summary>
    ''' Prefix match on Web_Location_ID.
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Suffix match on Web_Location_ID.
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Equality on Web_Location_ID with the True argument.
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Code-driven match on Web_Location_ID. "E" with "12" adds a string _Equals on "12".
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID(ByVal value As String, ByVal QueryOption As String)

        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Web_Location_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' List filter on Web_Location_ID, built the same way as the other list setters.
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim tempDQC As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            tempDQC.colname = "Web_Location_ID"
            tempDQC.op = DataqueryOps.InQuery
            tempDQC.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Null test on Web_Location_ID, passing the type name "String".
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Web_Location_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Non-null test on Web_Location_ID.
    ''' </summary>
    Public Sub SetWhere_Web_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Web_Location_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
#End Region
End Class
