' Builds filter criteria for an inventory-location query by turning caller-supplied text into
' criteria on the query object inherited from BaseQueryHelper. Each SetWhere method handles one
' column and one operator. It checks its input first and adds nothing when the input is missing,
' blank or, for numeric equality, zero, so a caller may pass unchecked text. Text columns have
' Equals, Contains, StartsWith, EndsWith and EqualsNoCase variants, plus a dispatcher that picks
' one of them from a short option code. The IN-list method turns every value into an invariant
' decimal literal; for 5000 or more values it splits them into OR-joined, parenthesised groups of
' at most 5000.
Imports System.Globalization
Imports GalriVik

''' <summary>
''' Holds no state of its own; criteria from successive calls on one instance are all handed to the
''' same inherited query object, in the order the calls are made.
''' </summary>
Public Class InventoryLocationQueryHelper
    Inherits GalriVik.BaseQueryHelper

#Region "Constructors"

    ''' <summary>
    ''' Only chains to the base constructor; m_DataQuery and DataQuery, used below, are not assigned
    ''' anywhere in this class.
    ''' </summary>
    Public Sub New()
        MyBase.New()

    End Sub

#End Region

    ''' <summary>
    ''' Numeric equality filter: the text must be non-blank and must pass IsNumeric, and a value
    ''' equal to zero counts as no filter, so "0" or "0.00" adds nothing. An accepted value is
    ''' converted with CDec before it is passed, so "15" arrives as the Decimal 15.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' OrElse short-circuits, so Trim runs only when value is not Nothing, and CDbl runs only
        ' after IsNumeric has accepted the text; reordering these tests would let null or
        ' non-numeric input raise exceptions.
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals variant, zero is accepted here, so "0" still adds a criterion; the checked
    ''' text is passed as given, with the Decimal type tag, rather than being converted first.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Reads no input and always calls AddCriteria; String.Empty fills the value argument because
    ''' the IsNull operator has no value to compare against.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Blank means Nothing, empty or whitespace only, and such input adds nothing. The check uses
    ''' the trimmed text, but the untrimmed value is what gets passed, so "  North " is filtered
    ''' with its spaces intact.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass a trailing True to AddCriteria and
    ''' plain Equals does not; that argument is the only difference between the Equals and
    ''' EqualsNoCase calls.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatcher for the text operators: "C" gives Contains, "E" or an empty code gives Equals,
    ''' "SW" StartsWith, "EW" EndsWith and "ENC" EqualsNoCase. Any other code adds nothing, and a
    ''' blank value adds nothing whatever the code.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            ' Branches are tested in order and the first match wins, so an empty code always ends
            ' in the case-sensitive Equals branch.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Like every IsNull method in this class, it takes no argument and adds its criterion
    ''' unconditionally.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Item_ID filters follow the same rules as the Warehouse_ID ones: Equals ignores zero and
    ''' converts with CDec, while GreaterThan accepts zero and passes the text unchanged.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    ''' <summary>
    ''' Nothing is checked, so each call reaches AddCriteria again with the IsNull operator.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Zero counts as no filter here, so "0" leaves Inventory unfiltered rather than matching rows
    ''' whose Inventory equals zero.
    ''' </summary>
    Public Sub SetWhere_Inventory_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Inventory", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Negative text such as "-1" passes IsNumeric and is added as given.
    ''' </summary>
    Public Sub SetWhere_Inventory_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Inventory", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Inventory_IsNull()
        Me.m_DataQuery.AddCriteria("Inventory", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Same pattern as Warehouse_ID_Equals. IsNumeric and CDec parse with the current culture, so
    ''' the decimal separator they accept depends on the machine settings, unlike the invariant
    ''' parsing used for the IN list below.
    ''' </summary>
    Public Sub SetWhere_Warehouse_Location_ID_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Warehouse_Location_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Warehouse_Location_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Warehouse_Location_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' The Location_Name_TX methods repeat the Warehouse_Name_TX set and differ only in the column
    ''' name.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Location_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same option codes as SetWhere_Warehouse_Name_TX. In Visual Basic a Nothing code compares
    ''' equal to String.Empty, so passing Nothing selects Equals.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Location_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the IsNull criterion for Location_Name_TX with no input to check.
    ''' </summary>
    Public Sub SetWhere_Location_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Location_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Loc_Bin_ID numeric filters; the zero rule applies only to Equals, so GreaterThan with "0"
    ''' still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Loc_Bin_ID_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Loc_Bin_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Loc_Bin_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Loc_Bin_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Loc_Bin_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Loc_Bin_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Bin_Name_TX text filters share the blank check of the other name columns: "   " adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Bin_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Bin_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Bin_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Bin_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Bin_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' The blank value check comes before the option code is read, so a valid code with blank text
    ''' still adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Bin_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Bin_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Bin_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Bin_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Example: "3" passes IsNumeric and is non-zero, so loc_level_id is compared with the Decimal
    ''' 3; "abc" fails IsNumeric and adds nothing.
    ''' </summary>
    Public Sub SetWhere_loc_level_id_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("loc_level_id", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    ''' <summary>
    ''' Same shape as the other GreaterThan methods: blank or non-numeric text is skipped, and any
    ''' numeric text, zero included, is passed as written.
    ''' </summary>
    Public Sub SetWhere_loc_level_id_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("loc_level_id", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_loc_level_id_IsNull()
        Me.m_DataQuery.AddCriteria("loc_level_id", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Level_Name_TX text filters; whitespace-only input is rejected by the Trim check before any
    ''' criterion is built.
    ''' </summary>
    Public Sub SetWhere_Level_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Level_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Level_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Level_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Level_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Codes are matched against fixed literals with no trimming, so a code such as " C" or
    ''' "Contains" matches no branch and the call adds nothing.
    ''' </summary>
    Public Sub SetWhere_Level_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Level_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    Public Sub SetWhere_Level_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Level_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Loc_Row_ID numeric filters follow the same rules as the other ID columns.
    ''' </summary>
    Public Sub SetWhere_Loc_Row_ID_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value) OrElse CDbl(value) = 0) Then
            Me.m_DataQuery.AddCriteria("Loc_Row_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Loc_Row_ID_GreaterThan(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim) OrElse Not IsNumeric(value)) Then
            Me.m_DataQuery.AddCriteria("Loc_Row_ID", value, "Decimal", DataqueryOps.GreaterThan)
        End If
    End Sub

    Public Sub SetWhere_Loc_Row_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Loc_Row_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    ''' <summary>
    ''' Row_Name_TX text filters, identical in behaviour to the other name columns apart from the
    ''' column name.
    ''' </summary>
    Public Sub SetWhere_Row_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub

    Public Sub SetWhere_Row_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub

    Public Sub SetWhere_Row_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Row_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Row_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same dispatcher logic as the other name columns, applied to Row_Name_TX.
    ''' </summary>
    Public Sub SetWhere_Row_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing OrElse String.IsNullOrEmpty(value.Trim)) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf (QueryOption = "E") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf (QueryOption = "ENC") Or (QueryOption = String.Empty) Then
                Me.m_DataQuery.AddCriteria("Row_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Adds the Row_Name_TX IsNull criterion with no input to check.
    ''' </summary>
    Public Sub SetWhere_Row_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Row_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub

#Region "IN_LISTS"
    ''' <summary>
    ''' Turns each incoming string into a canonical invariant-culture decimal literal, so the
    ''' comma-joined list built later holds only numbers. NumberStyles.Number allows surrounding
    ''' spaces, a leading sign, a period as the decimal point and commas as group separators: "
    ''' 1,250 " becomes "1250", and "-3.50" stays "-3.50" because Decimal keeps its scale. Any
    ''' Nothing or unparsable entry throws ArgumentException, and no list is returned.
    ''' </summary>
    Private Shared Function ToDecimalLiterals(ByVal values As List(Of String)) As List(Of String)
        ' Pre-sized to the input count because exactly one literal is added per input, unless the
        ' method throws first.
        Dim literals As New List(Of String)(values.Count)
        For Each s As String In values
            Dim d As Decimal
            If s Is Nothing OrElse Not Decimal.TryParse(s.Trim, NumberStyles.Number, CultureInfo.InvariantCulture, d) Then
                Throw New ArgumentException("Item_ID values must be numeric.", "values")
            End If
            ' Formatting with InvariantCulture keeps the period as the decimal separator on any
            ' machine, so a literal never contains a comma that would break it apart inside the
            ' comma-separated list.
            literals.Add(d.ToString(CultureInfo.InvariantCulture))
        Next
        Return literals
    End Function

    ''' <summary>
    ''' Builds an Item_ID IN criterion from a list of values. An empty list adds nothing. Values are
    ''' checked and normalised first, so one bad entry throws before any criterion is created.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IN_List2(ByVal values As List(Of String))
        If values.Count > 0 Then

            ' Reassigns the ByVal parameter to a new list, so the caller's variable and the
            ' contents of its list are left unchanged.
            values = ToDecimalLiterals(values)

            ' if the values count reaches 5000, split the values into batches of 5000
            If values.Count >= 5000 Then

                ' Exactly 5000 values still take this path, giving a single batch that gets both
                ' StartParen and EndParen and no OR condition.
                Dim batchSize As Integer = 5000
                ' Example with 12,000 values: batchStart runs 0, 5000, 10000, giving batches
                ' 0-4999, 5000-9999 and 10000-11999. The first batch opens the parenthesis, the
                ' last closes it, and the first two are marked OR, so the groups read as one
                ' OR-joined condition.
                For batchStart As Integer = 0 To values.Count - 1 Step batchSize
                    ' Math.Min clamps the final batch to the last index, so a short tail such as
                    ' 10000-11999 does not run past the end of the list.
                    Dim batchEnd As Integer = Math.Min(batchStart + batchSize - 1, values.Count - 1)

                    ' Create criteria for the current batch
                    Dim newDQC As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                    ' Every batch targets Item_ID with the InQuery operator, and its values travel
                    ' in NamedSubQuery rather than as a separate value.
                    newDQC.colname = "Item_ID"
                    newDQC.op = DataqueryOps.InQuery

                    ' Add open parenthesis for the first condition
                    If batchStart = 0 Then
                        newDQC.StartParen = True
                    End If

                    ' Add close parenthesis for the last condition
                    If batchEnd = values.Count - 1 Then
                        newDQC.EndParen = True
                    End If

                    ' If it's not the last batch, add OR condition for the next criteria
                    If Not newDQC.EndParen Then
                        ' Depends on EndParen having just been set, so this test must stay after
                        ' the close-paren step; reversing them would also mark the last batch OR.
                        ' Below, Skip and Take pull that batch's slice, for example
                        ' Skip(5000).Take(5000) for indices 5000-9999.
                        newDQC.DataQueryCriteriaCondition = DataQueryCriteriaCondition._Or
                    End If

                    ' Concatenate the current batch of values with commas
                    newDQC.NamedSubQuery = String.Join(", ", values.Skip(batchStart).Take(batchEnd - batchStart + 1))
                Next
            Else

                ' Under 5000 values a single criterion carries them all, with no parenthesis flags
                ' or OR condition set.
                Dim newDQC2 As DataQueryCriteria = Me.DataQuery.NewQueryCriteria
                newDQC2.colname = "Item_ID"
                newDQC2.op = DataqueryOps.InQuery

                If values.Count > 0 Then
                    Dim ct As String = String.Empty
                    For Each s As String In values
                        ' Builds the same ", "-separated text as String.Join in the batch path:
                        ' {"7", "12"} gives "7, 12". The first value gets no leading separator
                        ' because ct is still empty; later values always follow one, since every
                        ' literal from ToDecimalLiterals is non-empty.
                        If ct <> String.Empty Then
                            ct &= ", "
                        End If
                        ct &= s
                    Next
                    ' NamedSubQuery receives the joined literals in the same format the batch path
                    ' produces.
                    newDQC2.NamedSubQuery = ct
                End If

            End If
        End If

    End Sub
#End Region

End Class
