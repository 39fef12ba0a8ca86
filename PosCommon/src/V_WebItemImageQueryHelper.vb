' Builds the filter conditions for queries on web item images: each public method checks its input
' and, when usable, adds one condition on one named column to the m_DataQuery inherited from
' BaseQueryHelper. Every column gets its own family of methods. Text columns get exact, no-case,
' contains, starts-with, ends-with, option-driven, list, null and not-null forms; number columns
' get equals, greater-than and list forms; date columns get equals, range, truncated-day and
' before/after forms. Blank, Nothing or unparseable input adds no condition, so empty fields on a
' query form simply drop out of the filter. Conditions build up on the same m_DataQuery across
' calls, so one helper instance collects the whole filter.
Imports GalriVik

''' <summary>
''' Holds no state of its own. Every method writes into the m_DataQuery object from the base class,
''' and all method names follow the pattern SetWhere_&lt;column&gt;_&lt;operation&gt;. DataqueryOps
''' and DataQueryOps are the same enum, because Visual Basic identifiers are case-insensitive.
''' </summary>
Public Class V_WebItemImageQueryHelper
    Inherits BaseQueryHelper


    ''' <summary>
    ''' Sets the WhereClause for sub query on Item_Id
    ''' </summary>
    Public Sub SetWhere_Item_ID_Is_Web_Item()
        ' Limits rows to items that qualify for the web. The condition compares this view's
        ' Item_ID against the result of a fixed SQL subquery rather than against values from the
        ' caller, so the method takes no arguments.
        Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
        qc.colname = "Item_ID"
        qc.op = DataqueryOps.InQuery
        ' The subquery keeps an item only when all three tests hold: Activ_YN is 'Y', Web_Link_ID
        ' has a value, and Web_Item_YN is 'Y'. An item marked for the web but lacking a link is
        ' therefore excluded.
        qc.NamedSubQuery = "Select Item_ID from Item where Activ_YN = 'Y' and Web_Link_ID is not null and Web_Item_YN = 'Y'"
    End Sub

    '
    ' Query Generator for column: Item_Image_ID, type: Decimal
    '
    Public Sub SetWhere_Item_Image_ID_Equals(value As String)
        ' The guard rejects Nothing before Trim is called, because Trim on Nothing would throw. An
        ' input of only spaces trims to empty and adds no condition.
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A value of zero is treated as "no filter", not as a search for ID 0. For example,
            ' "0" or "0.00" is skipped, while "15" becomes the Decimal 15 and is matched exactly.
            ' Text such as "abc" fails IsNumeric and is skipped, so CDbl and CDec never see it.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Item_Image_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Item_Image_ID_GreaterThan(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Unlike the Equals form, zero is accepted here: "0" adds a condition for IDs above 0.
            If IsNumeric(value) Then
                ' The raw string is passed, not a converted Decimal, with "Decimal" given as the
                ' data type. Any conversion of the text is left to AddCriteria.
                m_DataQuery.AddCriteria("Item_Image_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Item_Image_ID_IN_List(values As List(Of String))
        ' An empty list adds nothing. A list that is Nothing throws on values.Count, so callers
        ' must pass at least an empty list.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Item_Image_ID"
            qc.op = DataqueryOps.InQuery
            ' The list entries are stored as-is as the values of the IN test, with no numeric
            ' check on each entry, unlike the single-value Equals form.
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_Image_ID_IsNull()
        ' Null tests need no comparison value, so String.Empty fills the value slot. The method
        ' has no guard, so each call adds the condition.
        m_DataQuery.AddCriteria("Item_Image_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Image_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_Image_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Name_TX, type: String
    '
    Public Sub SetWhere_Name_TX_Equals(value As String)
        ' Only the check uses the trimmed text; the untrimmed value is passed on. For example, "
        ' Front " passes the guard and is sent with its spaces.
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Name_TX_Contains(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' The trailing True argument appears on the contains, starts-with, ends-with and
            ' no-case forms, but not on the plain exact form.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Name_TX_StartsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EndsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Name_TX_EqualsNoCase(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Identical to SetWhere_Name_TX_Equals except for the trailing True argument passed to
            ' AddCriteria.
            m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    Public Sub SetWhere_Name_TX(value As String, QueryOption As String)

        ' This method gets called from a GUI control on the Query Form.
        ' The type of Where Clause generated (Ex: Exact, Contains, Starts With, Ends With...) is selected by the user on the Query Form and passed as a parameter

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Maps the option code to an operator: "C" contains, "E" or empty exact, "SW"
            ' starts-with, "EW" ends-with, "ENC" exact with the True flag. Any other code adds
            ' nothing, without an error. A QueryOption of Nothing compares equal to String.Empty
            ' in Visual Basic, so it also selects exact.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' This branch also catches an empty option, so an empty option can never reach the
                ' later "ENC" branch.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Only "ENC" arrives here, because the empty-option test in this condition was
                ' already taken by the "E" branch above.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' Same pattern as the other list methods: an empty list adds nothing, and a Nothing list
        ' throws on Count.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Name_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Name_TX_IsNull()
        ' Matches rows whose name is missing. Because the guarded text methods skip blank input,
        ' this is the way to search for absent names.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Item_ID, type: Decimal
    '
    Public Sub SetWhere_Item_ID_Equals(value As String)
        ' Same zero rule as the Item_Image_ID equals form: "0" adds nothing, while "42" filters on
        ' item 42.
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' Passes the text unconverted. Zero and negative numbers such as "-1" pass
                ' IsNumeric and add a condition.
                m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Item_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_ID_IsNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Item_Path_TX, type: String
    '
    Public Sub SetWhere_Item_Path_TX_Equals(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact match on the path text. Blank input is skipped after the trimmed check, and
            ' the value itself is sent untrimmed.
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Item_Path_TX_Contains(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Item_Path_TX_StartsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Item_Path_TX_EndsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Item_Path_TX_EqualsNoCase(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    Public Sub SetWhere_Item_Path_TX(value As String, QueryOption As String)

        ' This method gets called from a GUI control on the Query Form.
        ' The type of Where Clause generated (Ex: Exact, Contains, Starts With, Ends With...) is selected by the user on the Query Form and passed as a parameter

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option-code dispatch as SetWhere_Name_TX, applied to the Item_Path_TX column.
            ' For example, option "SW" with a leading path segment finds every path under that
            ' segment.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only by "ENC"; an empty option was already handled as exact above.
                m_DataQuery.AddCriteria("Item_Path_TX", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Item_Path_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Item_Path_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_Path_TX_IsNull()
        m_DataQuery.AddCriteria("Item_Path_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Item_Path_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Path_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Image_Web_Link_ID, type: String
    '
    Public Sub SetWhere_Image_Web_Link_ID_Equals(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Image_Web_Link_ID is queried as text, while Item_Web_Link_ID further down is a
            ' Decimal. The two link columns therefore take different operations.
            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Image_Web_Link_ID_Contains(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Image_Web_Link_ID_StartsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Image_Web_Link_ID_EndsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Image_Web_Link_ID_EqualsNoCase(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    Public Sub SetWhere_Image_Web_Link_ID(value As String, QueryOption As String)

        ' This method gets called from a GUI control on the Query Form.
        ' The type of Where Clause generated (Ex: Exact, Contains, Starts With, Ends With...) is selected by the user on the Query Form and passed as a parameter

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                ' Same option-code dispatch as the other text columns, here on Image_Web_Link_ID.
                ' An unknown code leaves the filter unchanged.
                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Web_Link_ID", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Image_Web_Link_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Image_Web_Link_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Image_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Image_Web_Link_ID", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Image_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Image_Web_Link_ID", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Image_BT, type: Byte()
    '
    Public Sub SetWhere_Image_BT_Equals(value As String)
    End Sub


    Public Sub SetWhere_Image_BT_IsNull()
        ' The binary image column supports only null and not-null tests. The data type is passed
        ' as the text "Byte()".
        m_DataQuery.AddCriteria("Image_BT", String.Empty, "Byte()", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Image_BT_IsNotNull()
        m_DataQuery.AddCriteria("Image_BT", String.Empty, "Byte()", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Primary_YN, type: String
    '
    Public Sub SetWhere_Primary_YN_Equals(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact match on the flag text. "Y" and "y" are sent as typed, since only the no-case
            ' form adds the True flag.
            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Primary_YN_Contains(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Primary_YN_StartsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Primary_YN_EndsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Primary_YN_EqualsNoCase(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Primary_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    Public Sub SetWhere_Primary_YN(value As String, QueryOption As String)

        ' This method gets called from a GUI control on the Query Form.
        ' The type of Where Clause generated (Ex: Exact, Contains, Starts With, Ends With...) is selected by the user on the Query Form and passed as a parameter

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                ' The dispatcher also allows contains, starts-with and ends-with on this flag
                ' column. With a single-character flag, these options behave close to an exact
                ' match.
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Primary_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Primary_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Primary_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Primary_YN_IsNull()
        m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Primary_YN_IsNotNull()
        m_DataQuery.AddCriteria("Primary_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Image_Dimensions_TX, type: String
    '
    Public Sub SetWhere_Image_Dimensions_TX_Equals(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact match on the dimension text, which is stored as a string. Numeric-looking
            ' input such as "800" is therefore compared as text, not as a number.
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Image_Dimensions_TX_Contains(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_StartsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_EndsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_EqualsNoCase(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    Public Sub SetWhere_Image_Dimensions_TX(value As String, QueryOption As String)

        ' This method gets called from a GUI control on the Query Form.
        ' The type of Where Clause generated (Ex: Exact, Contains, Starts With, Ends With...) is selected by the user on the Query Form and passed as a parameter

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                ' Same option-code dispatch as the other text columns. For example, "C" with
                ' "x600" finds any dimension text containing that fragment.
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Image_Dimensions_TX", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Image_Dimensions_TX_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Image_Dimensions_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Image_Dimensions_TX_IsNull()
        m_DataQuery.AddCriteria("Image_Dimensions_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Image_Dimensions_TX_IsNotNull()
        m_DataQuery.AddCriteria("Image_Dimensions_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Image_FileSize_NR, type: Decimal
    '
    Public Sub SetWhere_Image_FileSize_NR_Equals(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' A file size of zero cannot be searched through this method, because "0" is skipped
            ' as "no filter". The null test or the greater-than form with a negative bound can
            ' reach those rows instead.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Image_FileSize_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Image_FileSize_NR_GreaterThan(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' Passes the size text unconverted. For example, "1024" keeps rows whose size is
                ' greater than 1024, as compared by the query.
                m_DataQuery.AddCriteria("Image_FileSize_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Image_FileSize_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Image_FileSize_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Image_FileSize_NR_IsNull()
        m_DataQuery.AddCriteria("Image_FileSize_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Image_FileSize_NR_IsNotNull()
        m_DataQuery.AddCriteria("Image_FileSize_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Creat_DT, type: DateTime
    '
    Public Sub SetWhere_Creat_DT_Equals(value As String)

        ' Blank input is skipped before IsDate is tried, so an empty date field on a form adds no
        ' condition.
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Text that is not a date is skipped silently rather than raising an error.
            If IsDate(value) Then
                ' CDate keeps any time of day in the text, and no truncation flag is set, unlike
                ' the DateTrunc and Range forms.
                m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Overloads Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String)
        ' The two-argument form always asks for truncation, so by default a range covers whole
        ' days at its ends.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Overloads Sub SetWhere_Creat_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        ' The start value decides everything: a blank or invalid start adds nothing, even when the
        ' end value is a valid date.
        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' IsDate returns False for Nothing, so a missing end value falls through to the
            ' single-date branch below.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                ' Both dates are stored on one criteria object as a Between condition, start in
                ' value and end in Endvalue. The order of the two dates is not checked.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' With a valid start but no usable end, the range collapses to an equality on the
                ' start date. It keeps the caller's truncation choice and marks the data type as
                ' DateTime.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If

    End Sub

    'Reset Time values to 00:00 - Equivalent to TruncDate in SQL
    Public Sub SetWhere_Creat_DT_DateTrunc(value As String)
        ' Blank input and text that is not a date both add nothing.
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Creat_DT"
                qc.value = CDate(value)
                qc.op = DataqueryOps._Equals
                ' Truncation is forced on here regardless of any caller choice. This is the only
                ' difference from the single-date branch of SetWhere_Creat_DT_Range.
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    Public Sub SetWhere_Creat_DT_GreaterThan(value As DateTime)
        ' Takes a DateTime rather than text, so there is no parsing or blank check: every call
        ' adds a condition, including one built from a default DateTime value.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Creat_DT_LessThan(value As DateTime)
        ' Same as the greater-than form with the comparison reversed. Pairing the two gives an
        ' open range without the truncation that the Range method applies.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Creat_DT_IsNull()
        ' The null test uses String.Empty as a placeholder value even though the column is a
        ' DateTime.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Creat_BY, type: String
    '
    Public Sub SetWhere_Creat_BY_Equals(value As String)
        ' Exact match on the creator text, sent untrimmed once the trimmed check passes.
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_Contains(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Creat_BY_StartsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EndsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_EqualsNoCase(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    Public Sub SetWhere_Creat_BY(value As String, QueryOption As String)

        ' This method gets called from a GUI control on the Query Form.
        ' The type of Where Clause generated (Ex: Exact, Contains, Starts With, Ends With...) is selected by the user on the Query Form and passed as a parameter

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option-code dispatch as the other text columns. For example, "SW" with a name
            ' prefix finds every creator whose value begins with it.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Each entry becomes one value of the IN test on the creator column. An empty list
            ' adds nothing.
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Creat_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Mod_BY, type: String
    '
    Public Sub SetWhere_Mod_BY_Equals(value As String)
        ' Exact match on the modifier text; Nothing and blank input are skipped.
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_Contains(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Mod_BY_StartsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EndsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_EqualsNoCase(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    Public Sub SetWhere_Mod_BY(value As String, QueryOption As String)

        ' This method gets called from a GUI control on the Query Form.
        ' The type of Where Clause generated (Ex: Exact, Contains, Starts With, Ends With...) is selected by the user on the Query Form and passed as a parameter

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option-code dispatch as the other text columns. Codes other than C, E, SW, EW,
            ' ENC or empty leave the filter unchanged.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Mod_BY"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Mod_DT, type: DateTime
    '
    Public Sub SetWhere_Mod_DT_Equals(value As String)

        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' The parsed date keeps its time part, so only rows with that exact moment match
                ' unless a truncating form is used.
                m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If

    End Sub

    Public Overloads Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String)
        ' Defaults truncation to True, matching the Creat_DT range overload.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    Public Overloads Sub SetWhere_Mod_DT_Range(StartValue As String, EndValue As String, TruncDateField As Boolean)

        If Not (StartValue Is Nothing) AndAlso Not String.IsNullOrEmpty(StartValue.Trim) Then
            ' Follows the Creat_DT range rules: a valid start and end give a Between condition,
            ' while a valid start alone gives equality on that day.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.Endvalue = CDate(EndValue)
                qc.op = DataqueryOps.Between
                qc.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                ' The single-date fallback sets DataType to "DateTime" explicitly, as the Creat_DT
                ' version does.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(StartValue)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = TruncDateField
                qc.DataType = "DateTime"
            End If
        End If

    End Sub

    'Reset Time values to 00:00 - Equivalent to TruncDate in SQL
    Public Sub SetWhere_Mod_DT_DateTrunc(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsDate(value) Then
                ' Equality on Mod_DT with truncation forced on, so any time of day in the input
                ' does not narrow the match.
                Dim qc As DataQueryCriteria = m_DataQuery.NewQueryCriteria()
                qc.colname = "Mod_DT"
                qc.value = CDate(value)
                qc.op = DataqueryOps._Equals
                qc.TruncDate = True
                qc.DataType = "DateTime"
            End If
        End If
    End Sub

    Public Sub SetWhere_Mod_DT_GreaterThan(value As DateTime)
        ' No validation is done on the DateTime argument; every call adds a condition.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    Public Sub SetWhere_Mod_DT_LessThan(value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    Public Sub SetWhere_Mod_DT_IsNull()
        ' Finds rows never stamped with a modification date.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Activ_YN, type: String
    '
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact match on the active flag text. For example, "N" finds inactive rows, whereas
            ' the web-item subquery above only ever keeps 'Y'.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)

        ' This method gets called from a GUI control on the Query Form.
        ' The type of Where Clause generated (Ex: Exact, Contains, Starts With, Ends With...) is selected by the user on the Query Form and passed as a parameter

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Same option-code dispatch as the other text columns, applied to the active flag.
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' For example, a list holding "Y" and "N" matches both flag values but not rows where the
        ' flag is null.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Activ_YN"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Item_Web_Link_ID, type: Decimal
    '
    Public Sub SetWhere_Item_Web_Link_ID_Equals(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' This link ID is numeric, so the zero rule applies: "0" adds nothing, while a
            ' positive number is matched as a Decimal.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Item_Web_Link_ID", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Item_Web_Link_ID_GreaterThan(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' Passes the raw text with the "Decimal" type. Zero is accepted here, unlike the
                ' Equals form.
                m_DataQuery.AddCriteria("Item_Web_Link_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Item_Web_Link_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Item_Web_Link_ID"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Item_Web_Link_ID_IsNull()
        m_DataQuery.AddCriteria("Item_Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Item_Web_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_Web_Link_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Position_NR, type: Decimal
    '
    Public Sub SetWhere_Position_NR_Equals(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Position zero cannot be matched through this method, because "0" counts as "no
            ' filter". The list form, or the greater-than form with a negative bound, can still
            ' reach such rows.
            If IsNumeric(value) AndAlso CDbl(value) <> 0 Then
                m_DataQuery.AddCriteria("Position_NR", CDec(value), "Decimal", DataqueryOps._Equals)
            End If
        End If
    End Sub

    Public Sub SetWhere_Position_NR_GreaterThan(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If IsNumeric(value) Then
                ' For example, "1" keeps positions above 1, leaving out the first position if
                ' positions start at 1.
                m_DataQuery.AddCriteria("Position_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    Public Sub SetWhere_Position_NR_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Position_NR"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Position_NR_IsNull()
        m_DataQuery.AddCriteria("Position_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub

    Public Sub SetWhere_Position_NR_IsNotNull()
        m_DataQuery.AddCriteria("Position_NR", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


    '
    ' Query Generator for column: Alt_Text_TX, type: String
    '
    Public Sub SetWhere_Alt_Text_TX_Equals(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            ' Exact match on the alternative text, checked as trimmed and sent untrimmed.
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Alt_Text_TX_Contains(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps.Contains, True)

        End If
    End Sub

    Public Sub SetWhere_Alt_Text_TX_StartsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Alt_Text_TX_EndsWith(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Alt_Text_TX_EqualsNoCase(value As String)
        If Not (value Is Nothing) AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    Public Sub SetWhere_Alt_Text_TX(value As String, QueryOption As String)

        ' This method gets called from a GUI control on the Query Form.
        ' The type of Where Clause generated (Ex: Exact, Contains, Starts With, Ends With...) is selected by the user on the Query Form and passed as a parameter

        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) Then
            If QueryOption = "C" Then
                ' Same option-code dispatch as the other text columns. For example, "C" finds any
                ' alternative text containing the entered word.
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataQueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataQueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataQueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataQueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' Reached only by "ENC", since an empty option is taken by the exact branch
                ' earlier.
                m_DataQuery.AddCriteria("Alt_Text_TX", value, "String", DataQueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Alt_Text_TX_IN_List(ByVal values As List(Of String))
        ' An empty list adds nothing, and a list that is Nothing throws on Count, as in every list
        ' method here.
        If values.Count > 0 Then
            Dim qc As DataQueryCriteria = DataQuery.NewQueryCriteria()
            qc.colname = "Alt_Text_TX"
            qc.op = DataqueryOps.InQuery
            qc.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Alt_Text_TX_IsNull()
        m_DataQuery.AddCriteria("Alt_Text_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    Public Sub SetWhere_Alt_Text_TX_IsNotNull()
        ' Keeps only rows whose alternative text is present. Because the guarded text methods
        ' ignore blank input, they cannot express this condition.
        m_DataQuery.AddCriteria("Alt_Text_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


End Class
