' Builds up filter criteria for the inventory receive activity view on the query object inherited
' from GalriVik.BaseQueryHelper. Each public method targets one column and one comparison. It
' checks its input, then either returns without change or adds a criterion through
' m_DataQuery.AddCriteria, m_DataQuery.NewQueryCriteria or, for the IN lists,
' DataQuery.NewQueryCriteria. Numeric columns are typed "Decimal", Activity_DT is "DateTime" and
' the text columns are "String", so the same small set of methods repeats for each column.
' Criteria build up on that shared query across calls, and nothing in this class removes or
' replaces one.
Imports GalriVik


Public Class V_InventoryReceiveActivityQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "   Selection Values for Fields "


    ''' <summary>
    ''' Adds an equality criterion on Qty only for non-blank numeric text other than zero. For
    ''' example, "12.5" goes through CDec and is stored as 12.5, while "0", "0.00" or "   " add
    ''' nothing, so a zero quantity cannot be selected through this method.
    ''' </summary>
    Public Sub SetWhere_Qty_Equals(value As String)

        ' OrElse short-circuits, so value.Trim runs only after the Nothing check, and CDbl runs
        ' only after IsNumeric has accepted the text. Reordering these tests would let Nothing or
        ' non-numeric input throw.
        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) OrElse
            CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Qty", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Unlike the equality method, zero is accepted here, so "0" still adds a criterion. The value
    ''' goes on as the caller's string, not a converted number, although the data type is given as
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Qty_GreaterThan(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Qty", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

''' <summary>   Sets the criteria as IN ("val1", "val2") for the INVENTORY_RECEIVE_ACTIVITIES_V.QTY Field </summary>
Public Sub SetWhere_Qty_IN_List(values As List(Of String))
    ' An empty list returns without a criterion. The criterion is built through the DataQuery
    ' property rather than the m_DataQuery field, and it carries only the column, the InQuery
    ' operator and the raw strings, with no data type set.
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria()
      .colname = "Qty"
      .op = GalriVik.DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub 
    ''' <summary>
    ''' Null tests pass String.Empty as the value because only the operator decides the match. The
    ''' same shape repeats for every column below.
    ''' </summary>
    Public Sub SetWhere_Qty_IsNull()

        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Qty_IsNotNull()

        m_DataQuery.AddCriteria("Qty", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub



    ''' <summary>
    ''' Same checks as Qty: blank, non-numeric and zero input are ignored, and an accepted value
    ''' reaches the query as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Cost_Equals(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) OrElse
            CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Cost", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Zero passes this check, as it does for Qty, and the string is forwarded unconverted.
    ''' </summary>
    Public Sub SetWhere_Cost_GreaterThan(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Cost", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

''' <summary>   Sets the criteria as IN ("val1", "val2") for the INVENTORY_RECEIVE_ACTIVITIES_V.COST Field </summary>
Public Sub SetWhere_Cost_IN_List(values As List(Of String))
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria()
      .colname = "Cost"
      .op = GalriVik.DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub 
    Public Sub SetWhere_Cost_IsNull()

        m_DataQuery.AddCriteria("Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Cost_IsNotNull()

        m_DataQuery.AddCriteria("Cost", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub



    ''' <summary>
    ''' ExtCost_NR follows the numeric pattern exactly, so a search for an exact extended cost of 0
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_ExtCost_NR_Equals(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) OrElse
            CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("ExtCost_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_ExtCost_NR_GreaterThan(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("ExtCost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

''' <summary>   Sets the criteria as IN ("val1", "val2") for the INVENTORY_RECEIVE_ACTIVITIES_V.EXTCOST_NR Field </summary>
Public Sub SetWhere_ExtCost_NR_IN_List(values As List(Of String))
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria()
      .colname = "ExtCost_NR"
      .op = GalriVik.DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub 
    Public Sub SetWhere_ExtCost_NR_IsNull()

        m_DataQuery.AddCriteria("ExtCost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_ExtCost_NR_IsNotNull()

        m_DataQuery.AddCriteria("ExtCost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub



    ''' <summary>
    ''' Any string that IsDate accepts is converted with CDate and matched as a full DateTime with
    ''' no truncation flag. SetWhere_Activity_DT_DateTrunc builds the same comparison with TruncDate
    ''' set.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_Equals(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsDate(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Activity_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' The two-argument overload fixes TruncDateField to True, so a range built this way always
    ''' asks for truncated dates.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_Range(StartValue As String, EndValue As String)

        SetWhere_Activity_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Sub SetWhere_Activity_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        ' Only the start is tested for blank text. A blank or Nothing end is left to the IsDate
        ' tests below, which reject it.
        If StartValue Is Nothing OrElse
            String.IsNullOrEmpty(StartValue.Trim) Then
            Return
        End If
        ' When both ends parse, one Between criterion carries the start in value and the end in
        ' Endvalue. If only the start parses, for example with an end of "abc", the call falls
        ' back to an equality match on the start date. If the start does not parse, nothing is
        ' added.
        If IsDate(StartValue) AndAlso IsDate(EndValue) Then
            ' This criterion sets no DataType, while the single-date branch below sets "DateTime".
            With m_DataQuery.NewQueryCriteria()
                .colname = "Activity_DT"
                .value = CDate(StartValue)
                .Endvalue = CDate(EndValue)
                .op = GalriVik.DataqueryOps.Between
                .TruncDate = TruncDateField
            End With
        ElseIf IsDate(StartValue) Then
            With m_DataQuery.NewQueryCriteria()
                .colname = "Activity_DT"
                .value = CDate(StartValue)
                .op = GalriVik.DataqueryOps._Equals
                .TruncDate = TruncDateField
                .DataType = "DateTime"
            End With
        End If

    End Sub

    ''' <summary>
    ''' Matches the single-date branch of the range method with TruncDate forced to True. It is
    ''' built through NewQueryCriteria so TruncDate can be set, since the AddCriteria calls in this
    ''' class never pass that flag.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_DateTrunc(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsDate(value) Then
            Return
        End If
        With m_DataQuery.NewQueryCriteria()
            .colname = "Activity_DT"
            .value = CDate(value)
            .op = GalriVik.DataqueryOps._Equals
            .TruncDate = True
            .DataType = "DateTime"
        End With
    End Sub

    ''' <summary>
    ''' Takes a typed DateTime, so there is no blank or parse check: whatever the caller passes,
    ''' including a default DateTime, becomes the criterion value.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_GreaterThan(value As DateTime)

        m_DataQuery.AddCriteria("Activity_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)

    End Sub

    ''' <summary>
    ''' Like GreaterThan, this adds its criterion unconditionally from a DateTime argument rather
    ''' than from text.
    ''' </summary>
    Public Sub SetWhere_Activity_DT_LessThan(value As DateTime)

        m_DataQuery.AddCriteria("Activity_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)

    End Sub

    Public Sub SetWhere_Activity_DT_IsNull()

        m_DataQuery.AddCriteria("Activity_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Activity_DT_IsNotNull()

        m_DataQuery.AddCriteria("Activity_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)

    End Sub



    ''' <summary>
    ''' As with the other numeric columns, zero means no filter here, so an ID of 0 cannot be
    ''' matched by equality. IsNull, IsNotNull and GreaterThan still add their criteria.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_Equals(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) OrElse
            CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Inventory_Receive_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' A negative ID such as "-5" passes IsNumeric and is forwarded as that text.
    ''' </summary>
    Public Sub SetWhere_Inventory_Receive_ID_GreaterThan(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Inventory_Receive_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

''' <summary>   Sets the criteria as IN ("val1", "val2") for the INVENTORY_RECEIVE_ACTIVITIES_V.INVENTORY_RECEIVE_ID Field </summary>
Public Sub SetWhere_Inventory_Receive_ID_IN_List(values As List(Of String))
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria()
      .colname = "Inventory_Receive_ID"
      .op = GalriVik.DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub 
    Public Sub SetWhere_Inventory_Receive_ID_IsNull()

        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Inventory_Receive_ID_IsNotNull()

        m_DataQuery.AddCriteria("Inventory_Receive_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub



    ''' <summary>
    ''' Text columns reject only Nothing and whitespace-only input. The untrimmed value is what gets
    ''' stored, so "  abc " keeps its spaces in the criterion.
    ''' </summary>
    Public Sub SetWhere_action_Equals(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria.
    ''' Equals is the only text comparison that leaves it out.
    ''' </summary>
    Public Sub SetWhere_action_Contains(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_action_StartsWith(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.Startswith, True)

    End Sub
    Public Sub SetWhere_action_EndsWith(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    ''' <summary>
    ''' Differs from SetWhere_action_Equals only by the trailing True argument; both use the _Equals
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_action_EqualsNoCase(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Dispatches on an option code: "C" contains, "E" or an empty string equals, "SW" starts with,
    ''' "EW" ends with, and "ENC" equals with the True flag. Any other code adds no criterion.
    ''' </summary>
    Public Sub SetWhere_action(value As String, QueryOption As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        ' The tests run in order and stop at the first match, so an empty option is taken by the
        ' "E" test and never reaches the later "ENC" test that also names it. In Visual Basic a
        ' Nothing option compares equal to String.Empty, so it lands in the "E" branch too.
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("action", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

''' <summary>   Sets the criteria as IN ("val1", "val2") for the INVENTORY_RECEIVE_ACTIVITIES_V.ACTION Field </summary>
Public Sub SetWhere_action_IN_List(values As List(Of String))
    ' Values are passed on as strings without trimming or per-item checks. Only an empty list is
    ' turned away.
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria()
      .colname = "action"
      .op = GalriVik.DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub 
    Public Sub SetWhere_action_IsNull()

        m_DataQuery.AddCriteria("action", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_action_IsNotNull()

        m_DataQuery.AddCriteria("action", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub



    ''' <summary>
    ''' Warehouse_Name_TX uses the same text pattern as action: Nothing or whitespace-only input
    ''' adds nothing, and other input is stored exactly as given.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_Contains(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' Same option codes as SetWhere_action. For example, "North" with "SW" adds a Startswith
    ''' criterion on Warehouse_Name_TX with the True flag, while "North" with "X" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(value As String, QueryOption As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

''' <summary>   Sets the criteria as IN ("val1", "val2") for the INVENTORY_RECEIVE_ACTIVITIES_V.WAREHOUSE_NAME_TX Field </summary>
Public Sub SetWhere_Warehouse_Name_TX_IN_List(values As List(Of String))
    ' The list goes to StaticInValues as the caller's strings, so each entry is matched as text
    ' with no conversion here.
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria()
      .colname = "Warehouse_Name_TX"
      .op = GalriVik.DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub 
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub



    ''' <summary>
    ''' Location_ID follows the numeric equality rule: blank, non-numeric or zero input adds
    ''' nothing, and "7" is stored as the Decimal 7.
    ''' </summary>
    Public Sub SetWhere_Location_ID_Equals(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) OrElse
            CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Location_ID_GreaterThan(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

''' <summary>   Sets the criteria as IN ("val1", "val2") for the INVENTORY_RECEIVE_ACTIVITIES_V.LOCATION_ID Field </summary>
Public Sub SetWhere_Location_ID_IN_List(values As List(Of String))
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria()
      .colname = "Location_ID"
      .op = GalriVik.DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub 
    Public Sub SetWhere_Location_ID_IsNull()

        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Location_ID_IsNotNull()

        m_DataQuery.AddCriteria("Location_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub



    ''' <summary>
    ''' Location_Name_TX repeats the text methods of action and Warehouse_Name_TX with only the
    ''' column name changed.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)

    End Sub

    Public Sub SetWhere_Location_Name_TX_Contains(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)

    End Sub

    Public Sub SetWhere_Location_Name_TX_StartsWith(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)

    End Sub
    Public Sub SetWhere_Location_Name_TX_EndsWith(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)

    End Sub
    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)

    End Sub
    ''' <summary>
    ''' An empty or Nothing QueryOption gives a plain equality criterion, the same as "E". Blank
    ''' value text returns before any option is examined.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(value As String, QueryOption As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) Then
            Return
        End If
        If QueryOption = "C" Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        ElseIf QueryOption = "SW" Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.Startswith, True)
        ElseIf QueryOption = "EW" Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            m_DataQuery.AddCriteria("Location_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If

    End Sub

''' <summary>   Sets the criteria as IN ("val1", "val2") for the INVENTORY_RECEIVE_ACTIVITIES_V.LOCATION_NAME_TX Field </summary>
Public Sub SetWhere_Location_Name_TX_IN_List(values As List(Of String))
    ' An empty list returns early and leaves the query unchanged.
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria()
      .colname = "Location_Name_TX"
      .op = GalriVik.DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub 
    Public Sub SetWhere_Location_Name_TX_IsNull()

        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)

    End Sub

    Public Sub SetWhere_Location_Name_TX_IsNotNull()

        m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)

    End Sub



    ''' <summary>
    ''' Warehouse_ID uses the same rule: zero is skipped, so filtering on a warehouse ID of 0 needs
    ''' IsNull, GreaterThan or the IN list instead.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) OrElse
            CDbl(value) = 0 Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)

    End Sub

    ''' <summary>
    ''' For "-1" the check passes, and the criterion keeps the text "-1" with the data type
    ''' "Decimal". Converting that string is left to the query object.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(value As String)

        If value Is Nothing OrElse
            String.IsNullOrEmpty(value.Trim) OrElse
            Not IsNumeric(value) Then
            Return
        End If
        m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)

    End Sub

''' <summary>   Sets the criteria as IN ("val1", "val2") for the INVENTORY_RECEIVE_ACTIVITIES_V.WAREHOUSE_ID Field </summary>
Public Sub SetWhere_Warehouse_ID_IN_List(values As List(Of String))
    ' Unlike the equality method, the IN list does not exclude "0", so a zero ID can be matched
    ' this way.
    If values.Count <= 0 Then Return
    With DataQuery.NewQueryCriteria()
      .colname = "Warehouse_ID"
      .op = GalriVik.DataqueryOps.InQuery
      .StaticInValues = values
    End With
  End Sub 
    Public Sub SetWhere_Warehouse_ID_IsNull()

        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)

    End Sub

    ''' <summary>
    ''' Like every other null test here, this adds its criterion unconditionally, because there is
    ''' no input to validate.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()

        m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)

    End Sub



#End Region

End Class
