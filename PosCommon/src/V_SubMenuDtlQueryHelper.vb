Imports GalriVik

''' <summary>
''' Each successful SetWhere call adds one criterion for a column of the V_SubMenuDtl view to
''' the inherited m_DataQuery. Calls whose input fails the checks add nothing and raise no
''' error. Numeric ID columns use the "Decimal" type name, date columns "DateTime" and all
''' others "String".
''' </summary>
Public Class V_SubMenuDtlQueryHelper

    Inherits BaseQueryHelper

#Region "Methods to set the WHERE clause"

#Region "Where Clause methods for SubMenu_ID"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the SubMenu_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or 0, it will be ignored.  </remarks>
    Public Sub SetWhere_SubMenu_ID_Equals(ByVal value As String)

        ' The null test must precede Trim, which throws on Nothing. Whitespace-only input
        ' fails the next test and is ignored.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' IsNumeric uses the current culture and allows surrounding spaces, so " 7 "
                ' passes and is converted to 7. "1,5" can pass or fail depending on the
                ' regional decimal separator.
                If IsNumeric(value) Then
                    ' Every value equal to zero is skipped, including "0", "0.00" and "-0". An
                    ' Equals filter for SubMenu_ID 0 can therefore never be set through this
                    ' method.
                    If CDbl(value) <> 0 Then
                        ' CDbl on the line above accepts magnitudes that Decimal cannot hold.
                        ' A string such as "1E30" passes IsNumeric and the zero test, then
                        ' makes CDec throw OverflowException here. Fractions survive: "12.50"
                        ' becomes 12.5.
                        m_DataQuery.AddCriteria("SubMenu_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a GreaterThan WHERE Clause for the SubMenu_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.  </remarks>
    Public Sub SetWhere_SubMenu_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' This is the only content check. A value such as "1E30" is accepted here
                ' because no CDec conversion is made on this path.
                If IsNumeric(value) Then
                    ' The original string, spaces and all, is passed with the "Decimal" type
                    ' name rather than a converted number. Unlike Equals, zero is accepted
                    ' here, so "0" adds a GreaterThan 0 criterion.
                    m_DataQuery.AddCriteria("SubMenu_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <param name="values">A list of SubMenu_ID values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_SubMenu_ID_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws NullReferenceException at Count. An empty list sets nothing.
        ' Items are neither trimmed, parsed as numbers nor de-duplicated.
        If values.Count > 0 Then
            ' This uses DataQuery.NewQueryCriteria, while the range and trunc methods call
            ' NewQueryCriteria on m_DataQuery.
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "SubMenu_ID"
            thiscrit.op = DataqueryOps.InQuery
            ' The caller's list object is handed to the criterion as it is. Duplicates and
            ' non-numeric strings pass through.
            thiscrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Generates an IsNull WHERE clause for the SubMenu_ID field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_SubMenu_ID_IsNull()
        ' Takes no input and always adds a criterion. The "Decimal" type name matches the
        ' other SubMenu_ID methods.
        m_DataQuery.AddCriteria("SubMenu_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the SubMenu_ID field.
    ''' </summary>
    Public Sub SetWhere_SubMenu_ID_IsNotNull()
        ' Always adds one criterion. Pairing it with SetWhere_SubMenu_ID_IsNull on one query
        ' asks for contradictory rows.
        m_DataQuery.AddCriteria("SubMenu_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Detail_Store_ID"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Detail_Store_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or 0, it will be ignored.  </remarks>
    Public Sub SetWhere_Detail_Store_ID_Equals(ByVal value As String)

        ' Guard order matters: Nothing must be rejected before Trim is called. Whitespace-only
        ' strings are ignored.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' IsNumeric follows the current culture and tolerates surrounding spaces, so "
                ' 15 " is accepted and becomes 15.
                If IsNumeric(value) Then
                    ' Zero in any spelling ("0", "0.0", "-0") is skipped, so Detail_Store_ID 0
                    ' cannot be matched with Equals.
                    If CDbl(value) <> 0 Then
                        ' CDec throws OverflowException for numeric strings outside the
                        ' Decimal range, such as "1E30", which the earlier checks let through.
                        m_DataQuery.AddCriteria("Detail_Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a GreaterThan WHERE Clause for the Detail_Store_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.  </remarks>
    Public Sub SetWhere_Detail_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    ' The untrimmed string is passed as the value. Zero is allowed here,
                    ' unlike in the Equals method.
                    m_DataQuery.AddCriteria("Detail_Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <param name="values">A list of Detail_Store_ID values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Detail_Store_ID_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws at Count. An empty list is skipped. No per-item validation,
        ' trimming or duplicate removal takes place.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Detail_Store_ID"
            thiscrit.op = DataqueryOps.InQuery
            ' The list is assigned as supplied, so non-numeric text reaches the criterion
            ' unchanged.
            thiscrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Detail_Store_ID field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Detail_Store_ID_IsNull()
        ' Unconditional: every call adds an IsNull criterion for Detail_Store_ID.
        m_DataQuery.AddCriteria("Detail_Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Detail_Store_ID field.
    ''' </summary>
    Public Sub SetWhere_Detail_Store_ID_IsNotNull()
        ' Unconditional: every call adds an IsNotNull criterion for Detail_Store_ID.
        m_DataQuery.AddCriteria("Detail_Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Menu_ID"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Menu_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or 0, it will be ignored.  </remarks>
    Public Sub SetWhere_Menu_ID_Equals(ByVal value As String)

        ' Nothing is checked first because Trim would throw on it. A blank or whitespace-only
        ' string is ignored.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Culture-dependent numeric test. Leading and trailing spaces are accepted.
                If IsNumeric(value) Then
                    ' Values equal to zero are dropped, so Menu_ID 0 cannot be selected by
                    ' Equals.
                    If CDbl(value) <> 0 Then
                        ' A numeric string too large for Decimal, such as "1E30", makes CDec
                        ' throw OverflowException at this point.
                        m_DataQuery.AddCriteria("Menu_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a GreaterThan WHERE Clause for the Menu_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.  </remarks>
    Public Sub SetWhere_Menu_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    ' The raw string goes in with the "Decimal" type name. "0" is accepted,
                    ' giving Menu_ID greater than zero.
                    m_DataQuery.AddCriteria("Menu_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <param name="values">A list of Menu_ID values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Menu_ID_IN_List(ByVal values As List(Of String))

        ' Count on a Nothing list throws. An empty list adds nothing. Entries are not checked
        ' as numbers.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Menu_ID"
            thiscrit.op = DataqueryOps.InQuery
            ' Duplicates and blank entries in the list are kept as they are.
            thiscrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Menu_ID field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Menu_ID_IsNull()
        ' Always adds an IsNull test for Menu_ID, with no input to validate.
        m_DataQuery.AddCriteria("Menu_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Menu_ID field.
    ''' </summary>
    Public Sub SetWhere_Menu_ID_IsNotNull()
        ' Always adds an IsNotNull test for Menu_ID.
        m_DataQuery.AddCriteria("Menu_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for MenuItem_ID"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the MenuItem_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or 0, it will be ignored.  </remarks>
    Public Sub SetWhere_MenuItem_ID_Equals(ByVal value As String)

        ' Testing for Nothing before Trim avoids a NullReferenceException. Whitespace-only
        ' input adds nothing.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Numeric text is recognised according to the current culture, with
                ' surrounding spaces allowed.
                If IsNumeric(value) Then
                    ' Zero is treated as "no filter", so "0" or "0.00" adds no criterion.
                    If CDbl(value) <> 0 Then
                        ' Strings beyond the Decimal range pass the checks above and then
                        ' throw OverflowException in CDec.
                        m_DataQuery.AddCriteria("MenuItem_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a GreaterThan WHERE Clause for the MenuItem_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.  </remarks>
    Public Sub SetWhere_MenuItem_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    ' No conversion is done here, so the string reaches the criterion exactly
                    ' as typed, spaces included. Zero is not excluded.
                    m_DataQuery.AddCriteria("MenuItem_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <param name="values">A list of MenuItem_ID values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_MenuItem_ID_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty one does nothing. Values are not parsed or
        ' de-duplicated.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "MenuItem_ID"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Generates an IsNull WHERE clause for the MenuItem_ID field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_MenuItem_ID_IsNull()
        ' Adds an IsNull criterion for MenuItem_ID on every call.
        m_DataQuery.AddCriteria("MenuItem_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the MenuItem_ID field.
    ''' </summary>
    Public Sub SetWhere_MenuItem_ID_IsNotNull()
        ' Adds an IsNotNull criterion for MenuItem_ID on every call.
        m_DataQuery.AddCriteria("MenuItem_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Item_ID"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Item_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or 0, it will be ignored.  </remarks>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)

        ' Nothing must be caught before Trim. Blank input is silently ignored.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' The culture-aware numeric check accepts " 42 " and rejects "abc".
                If IsNumeric(value) Then
                    ' A zero value is skipped, so Item_ID 0 cannot be filtered with Equals.
                    If CDbl(value) <> 0 Then
                        ' "42.0" becomes 42. An out-of-range value like "1E30" throws
                        ' OverflowException here.
                        m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a GreaterThan WHERE Clause for the Item_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.  </remarks>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    ' The unconverted string is used. Zero is a valid bound here, unlike in
                    ' Equals.
                    m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <param name="values">A list of Item_ID values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))

        ' Throws when values is Nothing. An empty list is a no-op. Entries are not
        ' type-checked.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Item_ID"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Item_ID field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Item_ID_IsNull()
        ' Every call adds an IsNull criterion for Item_ID.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Item_ID field.
    ''' </summary>
    Public Sub SetWhere_Item_ID_IsNotNull()
        ' Every call adds an IsNotNull criterion for Item_ID.
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Name_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Trim is used only to detect blank input. The untrimmed value is searched, so " Tea"
        ' does not equal "Tea" in a case-sensitive Equals.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' No fifth argument is passed, so this Equals does not take the no-case path
                ' that SetWhere_Name_TX_EqualsNoCase uses.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' The True flag is the one EqualsNoCase passes, so Contains takes the no-case
                ' path. The value is searched with its spaces.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' StartsWith also passes the no-case flag. A leading space in the value stays
                ' part of the prefix.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' EndsWith passes the no-case flag. A trailing space in the value stays part
                ' of the suffix.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Same criterion as option "ENC" of SetWhere_Name_TX.
                m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Name_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Options are matched as exact strings in this order. Any value not listed
                ' (for example "X") falls through every branch, and the call then adds nothing
                ' and raises no error.
                If QueryOption = "C" Then
                    ' Contains passes the trailing True flag that EqualsNoCase uses, so it
                    ' takes the same no-case path.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    ' "ENC" reaches the no-case Equals, the same call as
                    ' SetWhere_Name_TX_EqualsNoCase.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Name_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws NullReferenceException. An empty list adds nothing. Strings
        ' are not trimmed or de-duplicated.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Name_TX"
            thiscrit.op = DataqueryOps.InQuery
            ' The list is assigned as passed, so blank entries stay in it.
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Name_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Name_TX_IsNull()
        ' Adds an IsNull test for Name_TX on every call. An empty string stored in the column
        ' is a different value from null.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Name_TX field.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNotNull()
        ' Adds an IsNotNull test for Name_TX on every call. Rows holding an empty string are
        ' not excluded by it.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for ImageUrl_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the ImageUrl_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_ImageUrl_TX_Equals(ByVal value As String)
        ' The null test precedes Trim. Whitespace-only input is ignored, but other input keeps
        ' its spaces.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Case-sensitive Equals, since no no-case flag is passed.
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the ImageUrl_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_ImageUrl_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag that EqualsNoCase uses.
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the ImageUrl_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_ImageUrl_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' StartsWith passes the no-case flag. The prefix keeps any leading spaces.
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the ImageUrl_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_ImageUrl_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' EndsWith passes the no-case flag. The suffix keeps any trailing spaces.
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the ImageUrl_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_ImageUrl_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the ImageUrl_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_ImageUrl_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Exact option strings only. Anything unlisted adds nothing without error.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("ImageUrl_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of ImageUrl_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_ImageUrl_TX_IN_List(ByVal values As List(Of String))

        ' Count on Nothing throws. An empty list is ignored. Entries are not validated.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "ImageUrl_TX"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the ImageUrl_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_ImageUrl_TX_IsNull()
        ' Always adds an IsNull criterion for ImageUrl_TX.
        m_DataQuery.AddCriteria("ImageUrl_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the ImageUrl_TX field.
    ''' </summary>
    Public Sub SetWhere_ImageUrl_TX_IsNotNull()
        ' Always adds an IsNotNull criterion for ImageUrl_TX.
        m_DataQuery.AddCriteria("ImageUrl_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Color_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Color_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Color_TX_Equals(ByVal value As String)
        ' Nothing is rejected before Trim. Blank strings are ignored and others are searched
        ' untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' No no-case flag is passed, so this Equals is case-sensitive.
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Color_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Color_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains uses the no-case flag shared with EqualsNoCase.
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Color_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Color_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Color_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Color_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Color_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Color_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Color_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Color_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' An unrecognised option adds no criterion and no error is reported.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Color_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Color_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Color_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing. No duplicate removal takes place.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Color_TX"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Color_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Color_TX_IsNull()
        ' Always adds an IsNull criterion for Color_TX.
        m_DataQuery.AddCriteria("Color_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Color_TX field.
    ''' </summary>
    Public Sub SetWhere_Color_TX_IsNotNull()
        m_DataQuery.AddCriteria("Color_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Creat_DT"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Creat_DT field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or not a Date, it will be ignored.  </remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)

        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' IsDate and CDate both follow the current culture. A string IsDate accepts
                ' will therefore also convert, and one it rejects is dropped without error.
                If IsDate(value) Then
                    ' No truncation is requested here, so the parsed time part (midnight when
                    ' the string has none) takes part in the comparison. For a whole-day match
                    ' use SetWhere_Creat_DT_DateTrunc.
                    m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Between WHERE Clause for the Creat_DT field based on the supplied values.
    ''' </summary>
    ''' <param name="StartValue">The Begin of the range.</param>
    ''' <param name="EndValue">The End of the range.</param>
    ''' <remarks>If the values are null or empty, the critera will be ignored.  </remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The short overload always asks for truncation of the Creat_DT field. Call the
        ' three-argument form to compare full timestamps.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Generates a Between WHERE Clause for the Creat_DT field based on the supplied values.
    ''' </summary>
    ''' <param name="StartValue">The Begin of the range.</param>
    ''' <param name="EndValue">The End of the range.</param>
    ''' <param name="TruncDateField">If true, a date trunc is applied to the Creat_DT field.</param>
    ''' <remarks>If the values are null or empty, the critera will be ignored.<BR></BR> If the values specified are not dates, the critera will be ignored.  </remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' The range is keyed on StartValue alone. A null, empty or whitespace-only start drops
        ' the whole criterion, even when EndValue holds a valid date. The null test must come
        ' before Trim, because Trim on Nothing throws.
        If Not StartValue Is Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                ' A Between criterion is built only when both strings parse as dates. EndValue
                ' needs no separate null test, because IsDate(Nothing) returns False and
                ' control falls to the ElseIf. The two values are not reordered, so a start
                ' later than the end is passed on as given.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim thiscrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    thiscrit.colname = "Creat_DT"
                    ' CDate parses with the current culture, so the same string can give a
                    ' different date on a machine with another regional setting. Any time part
                    ' in the string is kept.
                    thiscrit.value = CDate(StartValue)
                    thiscrit.Endvalue = CDate(EndValue)
                    thiscrit.op = DataqueryOps.Between
                    ' The caller's TruncDateField flag is copied to both branches. With the
                    ' two-argument overload it is always True.
                    thiscrit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim thiscrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    thiscrit.colname = "Creat_DT"
                    thiscrit.value = CDate(StartValue)
                    thiscrit.op = DataqueryOps._Equals
                    thiscrit.TruncDate = TruncDateField
                    ' DataType is set on this branch only. The Between branch above leaves
                    ' DataType at whatever NewQueryCriteria gave it.
                    thiscrit.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Generates a DateTrunc operation WHERE Clause for the Creat_DT  field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or is not a date, it will be ignored. </remarks>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)

        ' This builds the same criterion as the single-date fallback of
        ' SetWhere_Creat_DT_Range. Here truncation is always on and the caller cannot turn it
        ' off.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    Dim thiscrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    thiscrit.colname = "Creat_DT"
                    ' A time part in the string is still parsed. The match ignores it because
                    ' TruncDate is True.
                    thiscrit.value = CDate(value)
                    thiscrit.op = DataqueryOps._Equals
                    thiscrit.TruncDate = True
                    thiscrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a GreaterThan WHERE Clause for the Creat_DT field based on the supplied value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        ' The parameter is a DateTime, which cannot be Nothing, so no input is ever ignored. A
        ' DateTime left at its default value compares against DateTime.MinValue.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Generates a LessThan WHERE Clause for the Creat_DT field based on the supplied value.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        ' As with GreaterThan, every call adds a criterion. Passing an unset DateTime gives a
        ' comparison against DateTime.MinValue.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Creat_DT field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' Takes no input and always adds exactly one criterion. Calling it twice adds it
        ' twice.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Creat_DT field.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' Always adds one criterion. Combined with SetWhere_Creat_DT_IsNull on the same query,
        ' the two tests contradict each other.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Creat_BY"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Creat_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' The null test guards Trim. The untrimmed value is what gets compared.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Creat_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag, the same as EqualsNoCase.
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Creat_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Creat_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Creat_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Creat_BY field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Options are exact strings. An unlisted one means the call adds nothing.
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
        End If
    End Sub


    ''' <param name="values">A list of Creat_BY values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing. Values are passed unchecked.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Creat_BY"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Creat_BY field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' Always adds an IsNull criterion for Creat_BY.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Creat_BY field.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Mod_DT"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Mod_DT field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or not a Date, it will be ignored.  </remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)

        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    ' Without truncation the full parsed timestamp is compared. A string with
                    ' no time part parses to midnight.
                    m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Between WHERE Clause for the Mod_DT field based on the supplied values.
    ''' </summary>
    ''' <param name="StartValue">The Begin of the range.</param>
    ''' <param name="EndValue">The End of the range.</param>
    ''' <remarks>If the values are null or empty, the critera will be ignored.  </remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The short overload fixes TruncDateField to True, so Mod_DT is compared by date and
        ' any time part is ignored.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Generates a Between WHERE Clause for the Mod_DT field based on the supplied values.
    ''' </summary>
    ''' <param name="StartValue">The Begin of the range.</param>
    ''' <param name="EndValue">The End of the range.</param>
    ''' <param name="TruncDateField">If true, a date trunc is applied to the Mod_DT field.</param>
    ''' <remarks>If the values are null or empty, the critera will be ignored.<BR></BR> If the values specified are not dates, the critera will be ignored.  </remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        ' Same rules as the Creat_DT range. A missing start drops the criterion even when the
        ' end is a valid date, and the null test must stay ahead of Trim.
        If Not StartValue Is Nothing Then
            If Not String.IsNullOrEmpty(StartValue.Trim()) Then
                ' Between is used only when both strings pass IsDate. A Nothing or non-date
                ' EndValue falls through to the single-date branch below.
                If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                    Dim thiscrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    thiscrit.colname = "Mod_DT"
                    ' Start and end are converted separately with the current culture and are
                    ' not swapped when the start is the later one.
                    thiscrit.value = CDate(StartValue)
                    thiscrit.Endvalue = CDate(EndValue)
                    thiscrit.op = DataqueryOps.Between
                    thiscrit.TruncDate = TruncDateField
                ElseIf IsDate(StartValue) Then
                    Dim thiscrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    thiscrit.colname = "Mod_DT"
                    thiscrit.value = CDate(StartValue)
                    thiscrit.op = DataqueryOps._Equals
                    thiscrit.TruncDate = TruncDateField
                    ' DataType is set here but not in the Between branch above.
                    thiscrit.DataType = "DateTime"
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Generates a DateTrunc operation WHERE Clause for the Mod_DT  field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or is not a date, it will be ignored. </remarks>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)

        ' Null must be tested before Trim. Whitespace-only and non-date strings add nothing.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsDate(value) Then
                    Dim thiscrit As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    thiscrit.colname = "Mod_DT"
                    thiscrit.value = CDate(value)
                    thiscrit.op = DataqueryOps._Equals
                    ' Truncation is forced on, so two timestamps on the same day both match.
                    thiscrit.TruncDate = True
                    thiscrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a GreaterThan WHERE Clause for the Mod_DT field based on the supplied value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        ' Every call adds a criterion because a DateTime is never Nothing. The default value
        ' is DateTime.MinValue.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Generates a LessThan WHERE Clause for the Mod_DT field based on the supplied value.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        ' No input check exists for this overload, so an unset DateTime yields a LessThan
        ' against DateTime.MinValue.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Mod_DT field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' Always adds one IsNull criterion on Mod_DT, whatever else the query holds.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Mod_DT field.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        ' Always adds one IsNotNull criterion on Mod_DT.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Mod_BY"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Mod_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Nothing must be caught before Trim. Surrounding spaces in other values are kept.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Mod_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag used by EqualsNoCase.
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Mod_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Mod_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Mod_BY field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Mod_BY field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Unknown options fall through every branch and add nothing.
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
        End If
    End Sub


    ''' <param name="values">A list of Mod_BY values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Mod_BY"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Mod_BY field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        ' Always adds an IsNull criterion for Mod_BY.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Mod_BY field.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Detail_Activ_YN"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Detail_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Detail_Activ_YN_Equals(ByVal value As String)
        ' The value is not restricted to any set of codes. Any non-blank string is accepted
        ' and compared untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Case-sensitive, so "y" and "Y" are different values here. Use EqualsNoCase
                ' to treat them alike.
                m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Detail_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Detail_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag shared with EqualsNoCase.
                m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Detail_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Detail_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Detail_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Detail_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Detail_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Detail_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Detail_Activ_YN field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Detail_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Unlisted options add nothing and report nothing.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Detail_Activ_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Detail_Activ_YN values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Detail_Activ_YN_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing. Entries are not checked against
        ' any set of codes.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Detail_Activ_YN"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Detail_Activ_YN field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Detail_Activ_YN_IsNull()
        ' Always adds an IsNull criterion for Detail_Activ_YN.
        m_DataQuery.AddCriteria("Detail_Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Detail_Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Detail_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Detail_Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Header_Activ_YN"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Header_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Activ_YN_Equals(ByVal value As String)
        ' Any non-blank string is accepted, compared as given.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Case-sensitive Equals. "y" does not match "Y".
                m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Header_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Activ_YN_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag.
                m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Header_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Activ_YN_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Header_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Activ_YN_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Header_Activ_YN field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Header_Activ_YN field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' An unknown option adds no criterion.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Header_Activ_YN", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Header_Activ_YN values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Header_Activ_YN_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Header_Activ_YN"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Header_Activ_YN field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Header_Activ_YN_IsNull()
        ' Always adds an IsNull criterion for Header_Activ_YN.
        m_DataQuery.AddCriteria("Header_Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Header_Activ_YN field.
    ''' </summary>
    Public Sub SetWhere_Header_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Header_Activ_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for SKU_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the SKU_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SKU_TX_Equals(ByVal value As String)
        ' The value is compared untrimmed, so a stray space in a scanned or typed SKU prevents
        ' a match.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Case-sensitive Equals with no no-case flag.
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the SKU_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SKU_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag.
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the SKU_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SKU_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the SKU_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SKU_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the SKU_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SKU_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the SKU_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SKU_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Unlisted options add nothing.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("SKU_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of SKU_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_SKU_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing. Duplicates are kept.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "SKU_TX"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the SKU_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_SKU_TX_IsNull()
        ' Always adds an IsNull criterion for SKU_TX.
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the SKU_TX field.
    ''' </summary>
    Public Sub SetWhere_SKU_TX_IsNotNull()
        m_DataQuery.AddCriteria("SKU_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Control_Name_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Control_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Control_Name_TX_Equals(ByVal value As String)
        ' Nothing is tested before Trim. Other values keep their spaces.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Control_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Control_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag.
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Control_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Control_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Control_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Control_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Control_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Control_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Control_Name_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Control_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' An unknown option adds no criterion.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Control_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Control_Name_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Control_Name_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Control_Name_TX"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Control_Name_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Control_Name_TX_IsNull()
        ' Always adds an IsNull criterion for Control_Name_TX.
        m_DataQuery.AddCriteria("Control_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Control_Name_TX field.
    ''' </summary>
    Public Sub SetWhere_Control_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Control_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Sub_Menu_Header_ID"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Sub_Menu_Header_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or 0, it will be ignored.  </remarks>
    Public Sub SetWhere_Sub_Menu_Header_ID_Equals(ByVal value As String)

        ' Nothing is rejected before Trim. Whitespace-only strings are ignored.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' The culture-aware numeric test accepts surrounding spaces.
                If IsNumeric(value) Then
                    ' Zero values are skipped, so Sub_Menu_Header_ID 0 cannot be matched by
                    ' Equals.
                    If CDbl(value) <> 0 Then
                        ' CDec throws OverflowException for numeric strings outside the
                        ' Decimal range, such as "1E30".
                        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a GreaterThan WHERE Clause for the Sub_Menu_Header_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.  </remarks>
    Public Sub SetWhere_Sub_Menu_Header_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    ' The raw string is passed as the value. Zero is accepted here.
                    m_DataQuery.AddCriteria("Sub_Menu_Header_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <param name="values">A list of Sub_Menu_Header_ID values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Sub_Menu_Header_ID_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing. Items are not parsed as numbers.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Sub_Menu_Header_ID"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Sub_Menu_Header_ID field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Sub_Menu_Header_ID_IsNull()
        ' Always adds an IsNull criterion for Sub_Menu_Header_ID.
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Sub_Menu_Header_ID field.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_Header_ID_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Menu_Header_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Header_Name_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Header_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Name_TX_Equals(ByVal value As String)
        ' Nothing is tested before Trim. Values are compared untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Header_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag.
                m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Header_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Header_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Header_Name_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Header_Name_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Header_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' An unknown option adds nothing.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Header_Name_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Header_Name_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Header_Name_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Header_Name_TX"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Header_Name_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Header_Name_TX_IsNull()
        ' Always adds an IsNull criterion for Header_Name_TX.
        m_DataQuery.AddCriteria("Header_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Header_Name_TX field.
    ''' </summary>
    Public Sub SetWhere_Header_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Header_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Layout_FilePath_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Layout_FilePath_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_FilePath_TX_Equals(ByVal value As String)
        ' The path text is compared as given, untrimmed and case-sensitive, so separators and
        ' letter case must match exactly.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Layout_FilePath_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_FilePath_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag.
                m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Layout_FilePath_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_FilePath_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' StartsWith passes the no-case flag, which suits matching a folder prefix
                ' regardless of letter case.
                m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Layout_FilePath_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_FilePath_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' EndsWith passes the no-case flag, so a suffix such as ".XML" also matches
                ' ".xml" on that path.
                m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Layout_FilePath_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_FilePath_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Layout_FilePath_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_FilePath_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' An unknown option adds nothing.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Layout_FilePath_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Layout_FilePath_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Layout_FilePath_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Layout_FilePath_TX"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Layout_FilePath_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Layout_FilePath_TX_IsNull()
        ' Always adds an IsNull criterion for Layout_FilePath_TX.
        m_DataQuery.AddCriteria("Layout_FilePath_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Layout_FilePath_TX field.
    ''' </summary>
    Public Sub SetWhere_Layout_FilePath_TX_IsNotNull()
        m_DataQuery.AddCriteria("Layout_FilePath_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Layout_Json_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Layout_Json_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_Json_TX_Equals(ByVal value As String)
        ' The text is compared as a plain string. No JSON parsing takes place, so whitespace
        ' or key order differences prevent an Equals match.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Layout_Json_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_Json_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains is a plain substring test with the no-case flag, not a JSON-aware
                ' search.
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Layout_Json_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_Json_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Layout_Json_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_Json_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Layout_Json_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_Json_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Layout_Json_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Layout_Json_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' An unknown option adds nothing.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Layout_Json_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Layout_Json_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Layout_Json_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Layout_Json_TX"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Layout_Json_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Layout_Json_TX_IsNull()
        ' Always adds an IsNull criterion for Layout_Json_TX.
        m_DataQuery.AddCriteria("Layout_Json_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Layout_Json_TX field.
    ''' </summary>
    Public Sub SetWhere_Layout_Json_TX_IsNotNull()
        m_DataQuery.AddCriteria("Layout_Json_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Ref_Sub_Menu_Type_CD"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Ref_Sub_Menu_Type_CD field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_Equals(ByVal value As String)
        ' Any non-blank string is accepted as a code without validation, and it is compared
        ' untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Ref_Sub_Menu_Type_CD field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag.
                m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Ref_Sub_Menu_Type_CD field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Ref_Sub_Menu_Type_CD field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Ref_Sub_Menu_Type_CD field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Ref_Sub_Menu_Type_CD field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' An unknown option adds nothing.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Ref_Sub_Menu_Type_CD values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing. Codes are not validated.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Ref_Sub_Menu_Type_CD"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Ref_Sub_Menu_Type_CD field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_IsNull()
        ' Always adds an IsNull criterion for Ref_Sub_Menu_Type_CD.
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Ref_Sub_Menu_Type_CD field.
    ''' </summary>
    Public Sub SetWhere_Ref_Sub_Menu_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Sub_Menu_Type_CD", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Sub_Menu_No_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Sub_Menu_No_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Sub_Menu_No_TX_Equals(ByVal value As String)
        ' The column is text, so "7" and "07" are different values here. No numeric parsing
        ' takes place.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the Sub_Menu_No_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Sub_Menu_No_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag.
                m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the Sub_Menu_No_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Sub_Menu_No_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the Sub_Menu_No_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Sub_Menu_No_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the Sub_Menu_No_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Sub_Menu_No_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the Sub_Menu_No_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_Sub_Menu_No_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' An unknown option adds nothing.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("Sub_Menu_No_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of Sub_Menu_No_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Sub_Menu_No_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Sub_Menu_No_TX"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Sub_Menu_No_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Sub_Menu_No_TX_IsNull()
        ' Always adds an IsNull criterion for Sub_Menu_No_TX.
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Sub_Menu_No_TX field.
    ''' </summary>
    Public Sub SetWhere_Sub_Menu_No_TX_IsNotNull()
        m_DataQuery.AddCriteria("Sub_Menu_No_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for Header_Store_ID"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the Header_Store_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null, empty or 0, it will be ignored.  </remarks>
    Public Sub SetWhere_Header_Store_ID_Equals(ByVal value As String)

        ' Nothing is rejected before Trim. Blank input is ignored.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' The culture-aware numeric test tolerates surrounding spaces.
                If IsNumeric(value) Then
                    ' Zero is skipped, so Header_Store_ID 0 cannot be filtered with Equals.
                    If CDbl(value) <> 0 Then
                        ' An out-of-range numeric string such as "1E30" throws
                        ' OverflowException in CDec.
                        m_DataQuery.AddCriteria("Header_Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a GreaterThan WHERE Clause for the Header_Store_ID field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.  </remarks>
    Public Sub SetWhere_Header_Store_ID_GreaterThan(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                If IsNumeric(value) Then
                    ' The unconverted string is used. Zero is allowed.
                    m_DataQuery.AddCriteria("Header_Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
                End If
            End If
        End If
    End Sub
    ''' <param name="values">A list of Header_Store_ID values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_Header_Store_ID_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing. Items are not type-checked.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "Header_Store_ID"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values
        End If

    End Sub
    ''' <summary>
    ''' Generates an IsNull WHERE clause for the Header_Store_ID field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_Header_Store_ID_IsNull()
        ' Always adds an IsNull criterion for Header_Store_ID.
        m_DataQuery.AddCriteria("Header_Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the Header_Store_ID field.
    ''' </summary>
    Public Sub SetWhere_Header_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Header_Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub


#End Region


#Region "Where Clause methods for SLAction_TX"
    ''' <summary>
    ''' Generates an Equals WHERE Clause for the SLAction_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SLAction_TX_Equals(ByVal value As String)
        ' Nothing is tested before Trim. Other values are compared untrimmed.
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a Contains WHERE Clause for the SLAction_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SLAction_TX_Contains(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' Contains passes the no-case flag.
                m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.Contains, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a StartsWith WHERE Clause for the SLAction_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SLAction_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.StartsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates a EndsWith WHERE Clause for the SLAction_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SLAction_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.EndsWith, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Generates an EqualsNoCase WHERE Clause for the SLAction_TX field based on the supplied value.
    ''' </summary>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SLAction_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Generates a WHERE Clause for the SLAction_TX field based on the supplied value and QueryOption value.
    ''' </summary>
    ''' <param name="QueryOption">The QueryOption can be one of the following Contains - [C], Equals - [E], StartsWith - [SW], EndsWith - [EW] and ENC (Equals No Case) - [ENC]. </param>
    ''' <remarks>The "NoCase" means that a case insensitive comparison will be done. This type of query may not be fully indexed 
    ''' by RDBMS systems since sometime systems "downcase" the values that are indexed, and the searched values.  In other words, values 
    ''' that are stored as "Joe" are indexed as "joe", and a search for "joE" would be converted to "joe" which may result in greater
    ''' I/O and therefore be potentially slower. <BR></BR> If the value is null or empty, it will be ignored.</remarks>
    Public Sub SetWhere_SLAction_TX(ByVal value As String, ByVal QueryOption As String)
        If Not value Is Nothing Then
            If Not String.IsNullOrEmpty(value.Trim()) Then
                ' An unknown option adds nothing.
                If QueryOption = "C" Then
                    m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.Contains, True)

                ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals)
                ElseIf QueryOption = "SW" Then
                    m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.StartsWith, True)
                ElseIf QueryOption = "EW" Then
                    m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps.EndsWith, True)
                ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                    m_DataQuery.AddCriteria("SLAction_TX", value, "String", DataqueryOps._Equals, True)
                End If
            End If
        End If
    End Sub


    ''' <param name="values">A list of SLAction_TX values.</param>
    ''' <remarks>The Values are not validated for type.</remarks>
    Public Sub SetWhere_SLAction_TX_IN_List(ByVal values As List(Of String))

        ' A Nothing list throws. An empty list adds nothing.
        If values.Count > 0 Then
            Dim thiscrit As DataQueryCriteria = DataQuery.NewQueryCriteria
            thiscrit.colname = "SLAction_TX"
            thiscrit.op = DataqueryOps.InQuery
            thiscrit.StaticInValues = values

        End If

    End Sub


    ''' <summary>
    ''' Generates an IsNull WHERE clause for the SLAction_TX field.
    ''' </summary>
    ''' <remarks>The field value expected to be in Database Null form in the database array of values.</remarks>
    Public Sub SetWhere_SLAction_TX_IsNull()
        ' Always adds an IsNull criterion for SLAction_TX.
        m_DataQuery.AddCriteria("SLAction_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Generates an IsNotNull WHERE clause for the SLAction_TX field.
    ''' </summary>
    Public Sub SetWhere_SLAction_TX_IsNotNull()
        m_DataQuery.AddCriteria("SLAction_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub


#End Region

#End Region


End Class
