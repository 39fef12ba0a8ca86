''' <summary>
''' Records search criteria on the inherited query for the warehouse inventory view. Each setter
''' makes at most one AddCriteria or NewQueryCriteria call. Setters that take text skip blank or
''' unparseable input instead of throwing, so blank search fields add no condition. The IN_List
''' setters need a non-Nothing list, and the IsNull and IsNotNull setters always add their
''' criterion.
''' </summary>
Public Class V_Warehouse_InventoryQueryHelper
    Inherits GalriVik.BaseQueryHelper
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' Zero is treated as "no filter". "0", "0.00" and "-0" pass IsNumeric but fail the
        ' CDbl(value) <> 0 test, so Equals 0 can never be requested through this method. AndAlso
        ' stops at the first failing test, so Trim, IsNumeric and CDbl never see Nothing or
        ' non-numeric text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is sent as a Decimal, so "12.50" becomes 12.5D. A numeric string beyond
            ' the Decimal range, such as thirty nines, passes IsNumeric and CDbl, but then CDec
            ' throws OverflowException.
            m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        ' Unlike Equals, this accepts zero, so "0" adds Warehouse_ID > 0.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' The text itself is passed with "Decimal" as the data type, not a converted number.
            m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_ID
    '''</summary>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read directly. An empty list adds no
        ' criterion. The strings go on as given, even for this Decimal column: nothing here trims
        ' them, checks that they are numeric, applies the zero rule or removes duplicates.
        If values.Count > 0 Then
            ' This criterion sets no DataType, unlike the AddCriteria calls for the same column.
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Warehouse_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        ' String.Empty fills the value slot, which IsNull does not compare against. The criterion
        ' is added on every call.
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        ' Whitespace-only text counts as empty and adds nothing. The value itself is passed
        ' untrimmed, so " North" keeps its leading space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' No trailing True here. That argument is the only difference from
            ' SetWhere_Warehouse_Name_TX_EqualsNoCase.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Contains, StartsWith and EndsWith all pass True as the last argument, the same flag
            ' EqualsNoCase passes.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Identical to SetWhere_Warehouse_Name_TX_Equals except for the trailing True.
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add selection criteria to the WHEREE clause for member Warehouse_Name_TX based on selection criteria received in QueryOption
    ''' </summary>
    ''' <param name="value">The value to query against</param>
    ''' <param name="QueryOption">The type of xarch query to qualify the value (C/E/SW/EW)</param>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A value that is Nothing, empty or only whitespace adds no criterion for any QueryOption.
        ' The untrimmed value is what gets passed on, so leading and trailing spaces stay part of
        ' the match text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Options are compared as whole strings with "=", so "c" or " C" do not select
            ' Contains. Keep E ahead of ENC, or empty options would switch to the variant that
            ' passes True.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Name_TX
    '''</summary>
    Public Sub SetWhere_Warehouse_Name_TX_IN_List(ByVal values As List(Of String))
        ' values must not be Nothing, because Count is read directly. An empty list adds nothing.
        ' Names are not trimmed, so "A" and "A " are different entries.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Warehouse_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Location_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Location_ID_Equals(ByVal value As String)
        ' "0" or "0.00" adds nothing, so Equals can never select location zero. CDec throws
        ' OverflowException on numeric text beyond the Decimal range.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Warehouse_Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Location_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(ByVal value As String)
        ' Zero is allowed here, so "0" gives Warehouse_Location_ID > 0. The value stays text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Location_ID
    '''</summary>
    Public Sub SetWhere_Warehouse_Location_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty list adds nothing. Items are not validated as
        ' numbers.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Warehouse_Location_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Location_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Location_ID_IsNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Warehouse_Location_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Warehouse_Location_ID_IsNotNull()
        m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Location_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
        ' Blank text adds nothing. Padding on a non-blank value is kept.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Location_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Location_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Location_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Location_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Differs from SetWhere_Location_Name_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add selection criteria to the WHEREE clause for member Location_Name_TX based on selection criteria received in QueryOption
    ''' </summary>
    ''' <param name="value">The value to query against</param>
    ''' <param name="QueryOption">The type of xarch query to qualify the value (C/E/SW/EW)</param>
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Location_Name_TX
    '''</summary>
    Public Sub SetWhere_Location_Name_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws on Count. An empty one is ignored.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Location_Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Location_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Location_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Location_Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Location_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Row_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Row_ID_Equals(ByVal value As String)
        ' A zero row ID is never matched through this method. "0" adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Loc_Row_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Row_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Row_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            ' Raw text is passed, and zero is accepted as the lower bound.
            m_DataQuery.AddCriteria("Loc_Row_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Row_ID
    '''</summary>
    Public Sub SetWhere_Loc_Row_ID_IN_List(ByVal values As List(Of String))
        ' Requires a non-Nothing list. Entries pass unchecked, including duplicates and
        ' non-numeric text.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Loc_Row_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Row_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Row_ID_IsNull()
        m_DataQuery.AddCriteria("Loc_Row_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Row_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Row_ID_IsNotNull()
        m_DataQuery.AddCriteria("Loc_Row_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Level_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Level_ID_Equals(ByVal value As String)
        ' Zero counts as "no filter", so "0" and "0.0" are skipped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Loc_Level_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Level_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Level_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Loc_Level_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Level_ID
    '''</summary>
    Public Sub SetWhere_Loc_Level_ID_IN_List(ByVal values As List(Of String))
        ' Count on a Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Loc_Level_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Level_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Level_ID_IsNull()
        m_DataQuery.AddCriteria("Loc_Level_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Level_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Level_ID_IsNotNull()
        m_DataQuery.AddCriteria("Loc_Level_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Bin_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Bin_ID_Equals(ByVal value As String)
        ' "0" adds no criterion, so bin zero cannot be selected with Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Loc_Bin_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Bin_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Bin_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Loc_Bin_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Bin_ID
    '''</summary>
    Public Sub SetWhere_Loc_Bin_ID_IN_List(ByVal values As List(Of String))
        ' The list must exist. Its strings go on without numeric checks.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Loc_Bin_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Bin_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Bin_ID_IsNull()
        m_DataQuery.AddCriteria("Loc_Bin_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Loc_Bin_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Loc_Bin_ID_IsNotNull()
        m_DataQuery.AddCriteria("Loc_Bin_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Item_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' A zero Item_ID is skipped, as in the other numeric Equals methods.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Item_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Text such as "100" is passed unconverted, giving Item_ID > "100" with type Decimal.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Item_ID
    '''</summary>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' Item IDs in the list are not checked, so "abc" is passed as given.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Item_ID"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Item_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Item_ID matching the specified value
    '''</summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Inventory matching the specified value
    '''</summary>
    Public Sub SetWhere_Inventory_Equals(ByVal value As String)
        ' An inventory of exactly zero cannot be selected here, because "0" adds no criterion. Use
        ' GreaterThan or the null checks for other cases.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Inventory matching the specified value
    '''</summary>
    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)
        ' "0" adds Inventory > 0, which keeps rows with positive stock. "-1" also lets zero stock
        ' through.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Inventory", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Inventory
    '''</summary>
    Public Sub SetWhere_Inventory_IN_List(ByVal values As List(Of String))
        ' The stock values stay strings and are not compared to the zero rule used by Equals.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Inventory"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Inventory matching the specified value
    '''</summary>
    Public Sub SetWhere_Inventory_IsNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Inventory matching the specified value
    '''</summary>
    Public Sub SetWhere_Inventory_IsNotNull()
        m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Invoice_Qty matching the specified value
    '''</summary>
    Public Sub SetWhere_Invoice_Qty_Equals(ByVal value As String)
        ' A zero invoice quantity is treated as "no filter" and adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Invoice_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Invoice_Qty matching the specified value
    '''</summary>
    Public Sub SetWhere_Invoice_Qty_GreaterThan(ByVal value As String)
        ' "0" gives Invoice_Qty > 0, since zero is not rejected here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Invoice_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Invoice_Qty
    '''</summary>
    Public Sub SetWhere_Invoice_Qty_IN_List(ByVal values As List(Of String))
        ' Count throws on a Nothing list. Entries are passed without validation.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Invoice_Qty"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Invoice_Qty matching the specified value
    '''</summary>
    Public Sub SetWhere_Invoice_Qty_IsNull()
        m_DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Invoice_Qty matching the specified value
    '''</summary>
    Public Sub SetWhere_Invoice_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Invoice_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Order_Qty matching the specified value
    '''</summary>
    Public Sub SetWhere_Order_Qty_Equals(ByVal value As String)
        ' Order_Qty = 0 cannot be requested, because zero input is dropped.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Order_Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Order_Qty matching the specified value
    '''</summary>
    Public Sub SetWhere_Order_Qty_GreaterThan(ByVal value As String)
        ' Zero is accepted, so "0" selects rows with Order_Qty > 0.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Order_Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Order_Qty
    '''</summary>
    Public Sub SetWhere_Order_Qty_IN_List(ByVal values As List(Of String))
        ' An empty list leaves the query unchanged.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Order_Qty"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Order_Qty matching the specified value
    '''</summary>
    Public Sub SetWhere_Order_Qty_IsNull()
        m_DataQuery.AddCriteria("Order_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Order_Qty matching the specified value
    '''</summary>
    Public Sub SetWhere_Order_Qty_IsNotNull()
        m_DataQuery.AddCriteria("Order_Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Ship_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Ship_DT_Equals(ByVal value As String)
        ' IsDate and CDate both parse with the current culture, so the same text can give a
        ' different date, or no date, under other regional settings.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Ship_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Ship_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Passes TruncDateField as True, so callers of this overload always get the truncated
        ' comparison.
        SetWhere_Ship_DT_Range(StartValue, EndValue, True)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Ship_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Ship_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' The start date alone decides whether anything is added. An empty or whitespace start
        ' adds nothing, even when EndValue holds a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate is tested before every CDate, so text that is not a date drops the criterion
            ' instead of throwing. EndValue is not tested for Nothing first; IsDate(Nothing)
            ' returns False, so a missing end date takes the single-date branch below. Nothing
            ' here checks that StartValue comes before EndValue, and the two dates go on exactly
            ' as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' The criterion is filled in place on the object returned by NewQueryCriteria. No
                ' AddCriteria call follows.
                With m_DataQuery.NewQueryCriteria
                    .colname = "Ship_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    ' The two-argument overload always sets this to True.
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Ship_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Ship_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Ship_DT_DateTrunc(ByVal value As String)
        ' Behaves like a Range call with only a start date and TruncDateField set to True.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Ship_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Ship_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Ship_DT_GreaterThan(ByVal value As Date)
        ' Takes a Date rather than text, so nothing is validated. A Date left at its default
        ' (Nothing) arrives as the minimum Date value and still becomes a criterion.
        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Ship_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Ship_DT_LessThan(ByVal value As Date)
        ' As with GreaterThan, the Date is added without a check, and a default Date becomes the
        ' minimum Date value.
        m_DataQuery.AddCriteria("Ship_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Ship_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Ship_DT_IsNull()
        ' String.Empty only fills the value slot. The criterion is added on every call with no
        ' input test.
        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Ship_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Ship_DT_IsNotNull()
        m_DataQuery.AddCriteria("Ship_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Product_Exp_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Product_Exp_DT_Equals(ByVal value As String)
        ' Parsing follows the current culture through IsDate and CDate.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Product_Exp_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Product_Exp_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Always passes True for TruncDateField.
        SetWhere_Product_Exp_DT_Range(StartValue, EndValue, True)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Product_Exp_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Product_Exp_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only a non-blank start date adds anything. An end date on its own is ignored.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' EndValue may be Nothing, because IsDate(Nothing) is False and sends the call to the
            ' single-date branch. Start and end are not reordered.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Product_Exp_DT"
                    .value = CDate(StartValue)
                    .Endvalue = CDate(EndValue)
                    .op = GalriVik.DataqueryOps.Between
                    .TruncDate = TruncDateField
                End With
            ElseIf IsDate(StartValue) Then
                With m_DataQuery.NewQueryCriteria
                    .colname = "Product_Exp_DT"
                    .value = CDate(StartValue)
                    .op = GalriVik.DataqueryOps._Equals
                    .TruncDate = TruncDateField
                    .DataType = "DateTime"
                End With
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Product_Exp_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Product_Exp_DT_DateTrunc(ByVal value As String)
        ' Same result as a Range call with a start date only and truncation on.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value) Then
            With m_DataQuery.NewQueryCriteria
                .colname = "Product_Exp_DT"
                .value = CDate(value)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = True
                .DataType = "DateTime"
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Product_Exp_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Product_Exp_DT_GreaterThan(ByVal value As Date)
        ' No validation is done on the Date argument. A default Date is sent as the minimum Date
        ' value.
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Product_Exp_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Product_Exp_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Product_Exp_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Product_Exp_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Product_Exp_DT_IsNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Product_Exp_DT matching the specified value
    '''</summary>
    Public Sub SetWhere_Product_Exp_DT_IsNotNull()
        m_DataQuery.AddCriteria("Product_Exp_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property AvgCost matching the specified value
    '''</summary>
    Public Sub SetWhere_AvgCost_Equals(ByVal value As String)
        ' A cost of "0.00" is skipped, so zero-cost rows are never matched through Equals. Beyond
        ' the Decimal range, CDec throws.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("AvgCost", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property AvgCost matching the specified value
    '''</summary>
    Public Sub SetWhere_AvgCost_GreaterThan(ByVal value As String)
        ' "0" adds AvgCost > 0. The value is kept as text.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("AvgCost", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property AvgCost
    '''</summary>
    Public Sub SetWhere_AvgCost_IN_List(ByVal values As List(Of String))
        ' Costs in the list are not parsed, so "1,50" and "1.50" go on exactly as typed.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "AvgCost"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property AvgCost matching the specified value
    '''</summary>
    Public Sub SetWhere_AvgCost_IsNull()
        m_DataQuery.AddCriteria("AvgCost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property AvgCost matching the specified value
    '''</summary>
    Public Sub SetWhere_AvgCost_IsNotNull()
        m_DataQuery.AddCriteria("AvgCost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Last_Cost matching the specified value
    '''</summary>
    Public Sub SetWhere_Last_Cost_Equals(ByVal value As String)
        ' "0" and "0.00" add no criterion for Last_Cost.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Last_Cost", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Last_Cost matching the specified value
    '''</summary>
    Public Sub SetWhere_Last_Cost_GreaterThan(ByVal value As String)
        ' Zero is a valid bound here, unlike in Equals.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Last_Cost", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Last_Cost
    '''</summary>
    Public Sub SetWhere_Last_Cost_IN_List(ByVal values As List(Of String))
        ' The list must not be Nothing. Duplicates are passed through.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Last_Cost"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Last_Cost matching the specified value
    '''</summary>
    Public Sub SetWhere_Last_Cost_IsNull()
        m_DataQuery.AddCriteria("Last_Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Last_Cost matching the specified value
    '''</summary>
    Public Sub SetWhere_Last_Cost_IsNotNull()
        m_DataQuery.AddCriteria("Last_Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Unit_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Unit_TX_Equals(ByVal value As String)
        ' Whitespace-only unit text adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Unit_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Unit_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Unit_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Unit_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Unit_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Unit_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Unit_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Unit_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Adds the trailing True that SetWhere_Unit_TX_Equals leaves out.
            m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add selection criteria to the WHEREE clause for member Unit_TX based on selection criteria received in QueryOption
    ''' </summary>
    ''' <param name="value">The value to query against</param>
    ''' <param name="QueryOption">The type of xarch query to qualify the value (C/E/SW/EW)</param>
    Public Sub SetWhere_Unit_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Unit_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Unit_TX
    '''</summary>
    Public Sub SetWhere_Unit_TX_IN_List(ByVal values As List(Of String))
        ' The list must exist. Its entries are passed as given.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Unit_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Unit_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Unit_TX_IsNull()
        m_DataQuery.AddCriteria("Unit_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Unit_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Unit_TX_IsNotNull()
        m_DataQuery.AddCriteria("Unit_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Blank input is skipped, and the untrimmed value is matched.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same call as SetWhere_Name_TX_Equals plus the trailing True.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add selection criteria to the WHEREE clause for member Name_TX based on selection criteria received in QueryOption
    ''' </summary>
    ''' <param name="value">The value to query against</param>
    ''' <param name="QueryOption">The type of xarch query to qualify the value (C/E/SW/EW)</param>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Name_TX
    '''</summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' Count on a Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Name_TX"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Name_TX matching the specified value
    '''</summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Mfg_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Mfg_Name_Tx_Equals(ByVal value As String)
        ' Nothing, empty or whitespace-only text leaves the query unchanged.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Mfg_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Mfg_Name_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Mfg_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Mfg_Name_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Mfg_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Mfg_Name_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Mfg_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Mfg_Name_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True is the only difference from SetWhere_Mfg_Name_Tx_Equals.
            m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add selection criteria to the WHEREE clause for member Mfg_Name_Tx Mfg_Name_Tx on selection criteria received in QueryOption
    ''' </summary>
    ''' <param name="value">The value to query against</param>
    ''' <param name="QueryOption">The type of xarch query to qualify the value (C/E/SW/EW)</param>
    Public Sub SetWhere_Mfg_Name_Tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Mfg_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Mfg_Name_Tx
    '''</summary>
    Public Sub SetWhere_Mfg_Name_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Mfg_Name_Tx"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Mfg_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Mfg_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("Mfg_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Mfg_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Mfg_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Category_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Category_Name_Tx_Equals(ByVal value As String)
        ' Blank category text adds nothing.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Category_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Category_Name_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Category_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Category_Name_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Category_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Category_Name_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Category_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Category_Name_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Adds the trailing True that SetWhere_Category_Name_Tx_Equals omits.
            m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add selection criteria to the WHEREE clause for member Category_Name_Tx Category_Name_Tx on selection criteria received in QueryOption
    ''' </summary>
    ''' <param name="value">The value to query against</param>
    ''' <param name="QueryOption">The type of xarch query to qualify the value (C/E/SW/EW)</param>
    Public Sub SetWhere_Category_Name_Tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Category_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Category_Name_Tx
    '''</summary>
    Public Sub SetWhere_Category_Name_Tx_IN_List(ByVal values As List(Of String))
        ' The list must not be Nothing. Entries are not trimmed.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Category_Name_Tx"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Category_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Category_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Category_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Category_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Category_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Dept_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Dept_Name_Tx_Equals(ByVal value As String)
        ' Blank department text is ignored.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Dept_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Dept_Name_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Dept_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Dept_Name_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Dept_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Dept_Name_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Dept_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Dept_Name_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Identical to SetWhere_Dept_Name_Tx_Equals except for the trailing True.
            m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add selection criteria to the WHEREE clause for member Dept_Name_Tx Dept_Name_Tx on selection criteria received in QueryOption
    ''' </summary>
    ''' <param name="value">The value to query against</param>
    ''' <param name="QueryOption">The type of xarch query to qualify the value (C/E/SW/EW)</param>
    Public Sub SetWhere_Dept_Name_Tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Dept_Name_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Dept_Name_Tx
    '''</summary>
    Public Sub SetWhere_Dept_Name_Tx_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Dept_Name_Tx"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Dept_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Dept_Name_Tx_IsNull()
        m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Dept_Name_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Dept_Name_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Size_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Size_Tx_Equals(ByVal value As String)
        ' Whitespace-only size text adds no criterion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Size_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Size_Tx_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Size_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Size_Tx_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Size_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Size_Tx_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Size_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Size_Tx_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Differs from SetWhere_Size_Tx_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add selection criteria to the WHEREE clause for member Size_Tx Size_Tx on selection criteria received in QueryOption
    ''' </summary>
    ''' <param name="value">The value to query against</param>
    ''' <param name="QueryOption">The type of xarch query to qualify the value (C/E/SW/EW)</param>
    Public Sub SetWhere_Size_Tx(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("Size_Tx", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Size_Tx
    '''</summary>
    Public Sub SetWhere_Size_Tx_IN_List(ByVal values As List(Of String))
        ' Count on a Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Size_Tx"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Size_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Size_Tx_IsNull()
        m_DataQuery.AddCriteria("Size_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Size_Tx matching the specified value
    '''</summary>
    Public Sub SetWhere_Size_Tx_IsNotNull()
        m_DataQuery.AddCriteria("Size_Tx", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Case_Qty_Nr matching the specified value
    '''</summary>
    Public Sub SetWhere_Case_Qty_Nr_Equals(ByVal value As String)
        ' A case quantity of zero is treated as "no filter".
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            m_DataQuery.AddCriteria("Case_Qty_Nr", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Case_Qty_Nr matching the specified value
    '''</summary>
    Public Sub SetWhere_Case_Qty_Nr_GreaterThan(ByVal value As String)
        ' "0" adds Case_Qty_Nr > 0, without numeric conversion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Case_Qty_Nr", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Case_Qty_Nr
    '''</summary>
    Public Sub SetWhere_Case_Qty_Nr_IN_List(ByVal values As List(Of String))
        ' Count on a Nothing list throws. The entries are not checked.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "Case_Qty_Nr"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Case_Qty_Nr matching the specified value
    '''</summary>
    Public Sub SetWhere_Case_Qty_Nr_IsNull()
        m_DataQuery.AddCriteria("Case_Qty_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property Case_Qty_Nr matching the specified value
    '''</summary>
    Public Sub SetWhere_Case_Qty_Nr_IsNotNull()
        m_DataQuery.AddCriteria("Case_Qty_Nr", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property ItemNum matching the specified value
    '''</summary>
    Public Sub SetWhere_ItemNum_Equals(ByVal value As String)
        ' ItemNum is a String column, unlike Item_ID. The text is not converted, so "007" stays
        ' "007" and does not become 7.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property ItemNum matching the specified value
    '''</summary>
    Public Sub SetWhere_ItemNum_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property ItemNum matching the specified value
    '''</summary>
    Public Sub SetWhere_ItemNum_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property ItemNum matching the specified value
    '''</summary>
    Public Sub SetWhere_ItemNum_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property ItemNum matching the specified value
    '''</summary>
    Public Sub SetWhere_ItemNum_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Adds the trailing True that SetWhere_ItemNum_Equals leaves out.
            m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Add selection criteria to the WHEREE clause for member ItemNum ItemNum on selection criteria received in QueryOption
    ''' </summary>
    ''' <param name="value">The value to query against</param>
    ''' <param name="QueryOption">The type of xarch query to qualify the value (C/E/SW/EW)</param>
    Public Sub SetWhere_ItemNum(ByVal value As String, ByVal QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC" Or QueryOption = String.Empty) Then
                m_DataQuery.AddCriteria("ItemNum", value, "String", GalriVik.DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property ItemNum
    '''</summary>
    Public Sub SetWhere_ItemNum_IN_List(ByVal values As List(Of String))
        ' Item numbers go on as strings with no trimming or duplicate removal. A Nothing list
        ' throws on Count.
        If values.Count > 0 Then
            Dim criteria As GalriVik.DataQueryCriteria = Me.DataQuery.NewQueryCriteria
            With criteria
                .colname = "ItemNum"
                .op = GalriVik.DataqueryOps.InQuery
                .StaticInValues = values
            End With
        End If
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property ItemNum matching the specified value
    '''</summary>
    Public Sub SetWhere_ItemNum_IsNull()
        ' String.Empty fills the unused value slot. The criterion is added on every call.
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    '''<summary>
    '''Add selection criteria to the WHERE clause for member property ItemNum matching the specified value
    '''</summary>
    Public Sub SetWhere_ItemNum_IsNotNull()
        m_DataQuery.AddCriteria("ItemNum", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
