Imports GalriVik

''' <summary>
''' Each method adds a criterion for one fixed column to the inherited m_DataQuery. Column names
''' and type tags ("Decimal", "String", "DateTime") are string literals repeated in every
''' method, so renaming a column means editing every method for that field. Methods that take
''' text skip Nothing, empty and whitespace-only input without raising an error, so a caller can
''' pass every search input and only the filled ones become criteria.
''' </summary>
Public Class V_QBEmployeeQueryHelper : Inherits GalriVik.BaseQueryHelper
    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: UserId  DataType: Decimal </remarks>
    Public Sub SetWhere_UserId_Equals(ByVal value As String)
        ' The order of the AndAlso terms matters. The Nothing test must come before Trim, or
        ' Trim raises NullReferenceException. IsNumeric must come before "value <> 0" and
        ' CDec, because both convert the text and would throw InvalidCastException on
        ' non-numeric input. The "<> 0" comparison converts the text to a number, so "0" or
        ' "0.00" adds no criterion and an equality test on zero is never added. For example,
        ' "42" adds UserId eq 42D.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0) Then m_DataQuery.AddCriteria("UserId", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add Gt. where clause: UserId  > "value" semantics. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Dateype: Decimal</remarks>
    Public Sub SetWhere_UserId_GreaterThan(ByVal value As String)
        ' There is no zero exclusion here, so "0" adds UserId gt 0. The text itself is passed
        ' with the "Decimal" tag, whereas _Equals passes the converted CDec(value).
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then m_DataQuery.AddCriteria("UserId", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field UserId is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type:  Decimal</remarks>
    Public Sub SetWhere_UserId_IsNull()
        ' Takes no input, so every call reaches AddCriteria. String.Empty fills the value
        ' argument for a test that compares against no value.
        m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field UserId  is not null.
    ''' </summary>
    ''' <remarks> Data Type: Decimal</remarks>
    Public Sub SetWhere_UserId_IsNotNull()
        ' Same shape as _IsNull with the opposite op. Calling both for one field makes two
        ' AddCriteria calls.
        m_DataQuery.AddCriteria("UserId", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Name  DataType: String </remarks>
    Public Sub SetWhere_Name_Equals(ByVal value As String)
        ' Blankness is judged on the trimmed text, but the untrimmed value is passed, so " ab
        ' " is sent with its spaces.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Name_Contains(ByVal value As String)
        ' Passes the same trailing True that _EqualsNoCase adds to eq. _Equals is the only
        ' string operation that leaves it off.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Name_StartsWith(ByVal value As String)
        ' The value goes in as typed. No wildcard characters are added or escaped here.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Name_EndsWith(ByVal value As String)
        ' Same guard and trailing True as _StartsWith. Only the op differs.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Name_EqualsNoCase(ByVal value As String)
        ' Differs from _Equals only by the trailing True argument. Column, value and op are
        ' identical.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Name(ByVal value As String, ByVal QueryOption As String)
        ' The value is checked before QueryOption is read, so blank text adds nothing whatever
        ' the option.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' QueryOption must be one of the listed codes. Any other code matches no Case and
            ' adds nothing, without an error.
            Select Case QueryOption
                Case "C"
                    ' Same call as _Name_Contains, so "C" and the dedicated method stay
                    ' interchangeable.
                    m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty QueryOption is caught here first. Nothing also lands here, because
                ' Visual Basic string comparison treats Nothing as equal to "". Both get a
                ' plain eq without the trailing True argument.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    ' Same call as _Name_StartsWith.
                    m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    ' Same call as _Name_EndsWith.
                    m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    ' Same call as _Name_EqualsNoCase.
                    m_DataQuery.AddCriteria("Name", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Name is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Name_IsNull()
        ' Always adds the criterion. There is no input to validate.
        m_DataQuery.AddCriteria("Name", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Name is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Name_IsNotNull()
        m_DataQuery.AddCriteria("Name", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Username  DataType: String </remarks>
    Public Sub SetWhere_Username_Equals(ByVal value As String)
        ' Username uses the same blank rule as Name. Whitespace-only text adds nothing, and
        ' the text is not trimmed before it is passed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Username_Contains(ByVal value As String)
        ' The trailing True matches _Username_EqualsNoCase. _Username_Equals omits it.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Username_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Username_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Username_EqualsNoCase(ByVal value As String)
        ' The only difference from _Username_Equals is the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Username(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The codes and the fallthrough match SetWhere_Name. Unknown codes add nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing QueryOption ends here as a plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Username", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Username is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Username_IsNull()
        ' No argument, so this adds the criterion on every call.
        m_DataQuery.AddCriteria("Username", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Username is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Username_IsNotNull()
        m_DataQuery.AddCriteria("Username", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Email_TX  DataType: String </remarks>
    Public Sub SetWhere_Email_TX_Equals(ByVal value As String)
        ' Email_TX text is passed as given. No format check is made, so any non-blank text
        ' adds a criterion.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Email_TX_Contains(ByVal value As String)
        ' Contains on Email_TX passes the trailing True like the other partial matches.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Email_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Email_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Email_TX_EqualsNoCase(ByVal value As String)
        ' Differs from _Email_TX_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Email_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' An unknown QueryOption adds nothing, and blank text adds nothing regardless of
            ' the option.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option gives the plain eq here.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Email_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Email_TX is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Email_TX_IsNull()
        ' Always adds. String.Empty is not input; it fills the value argument.
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Email_TX is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Email_TX_IsNotNull()
        m_DataQuery.AddCriteria("Email_TX", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: UserNum  DataType: Decimal </remarks>
    Public Sub SetWhere_UserNum_Equals(ByVal value As String)
        ' The guard order and the zero rule are the same as for UserId_Equals. "0" adds
        ' nothing, and "17" adds UserNum eq 17D. IsNumeric and CDec follow the current
        ' culture, so decimal and group separators are read the way that culture writes them.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0) Then m_DataQuery.AddCriteria("UserNum", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add Gt. where clause: UserNum  > "value" semantics. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Dateype: Decimal</remarks>
    Public Sub SetWhere_UserNum_GreaterThan(ByVal value As String)
        ' Text that passes IsNumeric is sent unconverted with the "Decimal" tag. Zero is
        ' accepted here, unlike in _UserNum_Equals.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then m_DataQuery.AddCriteria("UserNum", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field UserNum is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type:  Decimal</remarks>
    Public Sub SetWhere_UserNum_IsNull()
        ' Takes no input, so it always adds the criterion.
        m_DataQuery.AddCriteria("UserNum", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field UserNum  is not null.
    ''' </summary>
    ''' <remarks> Data Type: Decimal</remarks>
    Public Sub SetWhere_UserNum_IsNotNull()
        m_DataQuery.AddCriteria("UserNum", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Home_Phone  DataType: String </remarks>
    Public Sub SetWhere_Home_Phone_Equals(ByVal value As String)
        ' Home_Phone is matched as text. Formatting characters in the value are not stripped,
        ' so they must match the stored text.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Home_Phone_Contains(ByVal value As String)
        ' The value is sent as typed, with the trailing True used by every partial match.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Home_Phone_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Home_Phone_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Home_Phone_EqualsNoCase(ByVal value As String)
        ' Differs from _Home_Phone_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Home_Phone(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The codes are as for Name. Any code not listed adds nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing QueryOption selects this plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Home_Phone is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Home_Phone_IsNull()
        ' No input, so every call adds the criterion.
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Home_Phone is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Home_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Cell_Phone  DataType: String </remarks>
    Public Sub SetWhere_Cell_Phone_Equals(ByVal value As String)
        ' Cell_Phone follows the same text rules as Home_Phone: it is not trimmed and not
        ' normalized.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Cell_Phone_Contains(ByVal value As String)
        ' The trailing True here matches _Cell_Phone_EqualsNoCase.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Cell_Phone_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Cell_Phone_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Cell_Phone_EqualsNoCase(ByVal value As String)
        ' Only the trailing True separates this from _Cell_Phone_Equals.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Cell_Phone(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The value is checked first. An unknown code adds nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option lands here.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Cell_Phone is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Cell_Phone_IsNull()
        ' Always adds. There is nothing to validate.
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Cell_Phone is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Cell_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Fax_Phone  DataType: String </remarks>
    Public Sub SetWhere_Fax_Phone_Equals(ByVal value As String)
        ' Fax_Phone is compared as text, exactly as given once it has passed the blank check.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Fax_Phone_Contains(ByVal value As String)
        ' The trailing True matches the other partial matches.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Fax_Phone_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Fax_Phone_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Fax_Phone_EqualsNoCase(ByVal value As String)
        ' Differs from _Fax_Phone_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Fax_Phone(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The codes match SetWhere_Name. Any other code adds nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option gives a plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Fax_Phone", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Fax_Phone is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Fax_Phone_IsNull()
        ' Always adds the criterion.
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Fax_Phone is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Fax_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Fax_Phone", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Activ_YN  DataType: String </remarks>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Activ_YN is matched as text, with no restriction on which values are accepted. Any
        ' non-blank text adds a criterion.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        ' Partial matching is also offered on this column, with the usual trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        ' Differs from _Activ_YN_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' An unknown code adds nothing, and blank text adds nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option selects the plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Activ_YN is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' No argument, so the criterion is always added.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Activ_YN is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Accounting_Link_ID  DataType: String </remarks>
    Public Sub SetWhere_Accounting_Link_ID_Equals(ByVal value As String)
        ' Accounting_Link_ID is a String column. The value is not converted to a number, so
        ' leading zeros and other characters are kept.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Accounting_Link_ID_Contains(ByVal value As String)
        ' Partial match with the trailing True used by all such calls.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Accounting_Link_ID_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Accounting_Link_ID_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Accounting_Link_ID_EqualsNoCase(ByVal value As String)
        ' Differs from _Accounting_Link_ID_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Accounting_Link_ID(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The value must pass the blank check before the option is read.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option falls to this plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Accounting_Link_ID", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Accounting_Link_ID is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Accounting_Link_ID_IsNull()
        ' Always adds. It takes no input.
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Accounting_Link_ID is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Accounting_Link_ID_IsNotNull()
        m_DataQuery.AddCriteria("Accounting_Link_ID", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Address_ID  DataType: Decimal </remarks>
    Public Sub SetWhere_Address_ID_Equals(ByVal value As String)
        ' Same guard order and zero exclusion as UserId_Equals. "0" adds nothing, and "5" adds
        ' Address_ID eq 5D.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value) AndAlso value <> 0) Then m_DataQuery.AddCriteria("Address_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add Gt. where clause: Address_ID  > "value" semantics. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Dateype: Decimal</remarks>
    Public Sub SetWhere_Address_ID_GreaterThan(ByVal value As String)
        ' The text goes in unconverted under the "Decimal" tag, and zero is allowed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsNumeric(value)) Then m_DataQuery.AddCriteria("Address_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Address_ID is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type:  Decimal</remarks>
    Public Sub SetWhere_Address_ID_IsNull()
        ' Always adds the criterion.
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Address_ID  is not null.
    ''' </summary>
    ''' <remarks> Data Type: Decimal</remarks>
    Public Sub SetWhere_Address_ID_IsNotNull()
        m_DataQuery.AddCriteria("Address_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Address_TX  DataType: String </remarks>
    Public Sub SetWhere_Address_TX_Equals(ByVal value As String)
        ' Address_TX is not trimmed, so surrounding spaces in the value take part in the
        ' match.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Address_TX_Contains(ByVal value As String)
        ' The trailing True matches _Address_TX_EqualsNoCase.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Address_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Address_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Address_TX_EqualsNoCase(ByVal value As String)
        ' Only the trailing True separates this from _Address_TX_Equals.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Address_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' An unknown QueryOption adds nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option gives the plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Address_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Address_TX is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Address_TX_IsNull()
        ' No input. Every call adds the criterion.
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Address_TX is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Address_TX_IsNotNull()
        m_DataQuery.AddCriteria("Address_TX", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: City_TX  DataType: String </remarks>
    Public Sub SetWhere_City_TX_Equals(ByVal value As String)
        ' City_TX uses the blank-check-then-pass-untrimmed rule.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_City_TX_Contains(ByVal value As String)
        ' Partial match with the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_City_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_City_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_City_TX_EqualsNoCase(ByVal value As String)
        ' Differs from _City_TX_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_City_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The codes are as for Name. Others add nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option lands on the plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("City_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field City_TX is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_City_TX_IsNull()
        ' Always adds.
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field City_TX is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_City_TX_IsNotNull()
        m_DataQuery.AddCriteria("City_TX", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: State_TX  DataType: String </remarks>
    Public Sub SetWhere_State_TX_Equals(ByVal value As String)
        ' State_TX is matched as free text. Any non-blank value adds a criterion.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_State_TX_Contains(ByVal value As String)
        ' The trailing True is shared with the other partial matches.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_State_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_State_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_State_TX_EqualsNoCase(ByVal value As String)
        ' Differs from _State_TX_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_State_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' Blank text is rejected before the option is examined.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option selects the plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("State_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field State_TX is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_State_TX_IsNull()
        ' Takes no input and always adds.
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field State_TX is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_State_TX_IsNotNull()
        m_DataQuery.AddCriteria("State_TX", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Zip_TX  DataType: String </remarks>
    Public Sub SetWhere_Zip_TX_Equals(ByVal value As String)
        ' Zip_TX stays text, with no numeric conversion, so leading zeros in the value are
        ' kept.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Zip_TX_Contains(ByVal value As String)
        ' Contains on Zip_TX sends the text as typed, with the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Zip_TX_StartsWith(ByVal value As String)
        ' A prefix match on the stored text, with no padding or reformatting of the value.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Zip_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Zip_TX_EqualsNoCase(ByVal value As String)
        ' Differs from _Zip_TX_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Zip_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' An unknown code adds nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option gives the plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Zip_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Zip_TX is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Zip_TX_IsNull()
        ' Always adds the criterion.
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Zip_TX is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Zip_TX_IsNotNull()
        m_DataQuery.AddCriteria("Zip_TX", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Country_TX  DataType: String </remarks>
    Public Sub SetWhere_Country_TX_Equals(ByVal value As String)
        ' Country_TX is compared as text, exactly as passed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Country_TX_Contains(ByVal value As String)
        ' Partial match with the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Country_TX_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Country_TX_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Country_TX_EqualsNoCase(ByVal value As String)
        ' Differs from _Country_TX_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Country_TX(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' The value check comes first. Unknown codes add nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option falls here.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Country_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Country_TX is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Country_TX_IsNull()
        ' Always adds.
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Country_TX is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Country_TX_IsNotNull()
        m_DataQuery.AddCriteria("Country_TX", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Mod_DT  DataType: DateTime </remarks>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        ' IsDate comes before CDate, so unparseable text adds nothing instead of throwing.
        ' Parsing follows the current culture. Text with no time part yields midnight. This
        ' method sets no TruncDate; use _Mod_DT_DateTrunc to get a criterion with TruncDate
        ' set to True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a between where clause to the query object. 
    ''' </summary>
    ''' <remarks> Use builder NewQueryCriteria to set the StartValue and the EndValue of the between clause.  Date time fields
    ''' are trunced by default.
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with TruncDateField True, so a plain two-argument range call always gets
        ' TruncDate set.
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Add a between where clause to the query object. 
    ''' </summary>
    ''' <remarks> Use builder NewQueryCriteria to set the StartValue and the EndValue of the between clause
    ''' </remarks>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' A criterion is built only when StartValue is non-blank text that IsDate accepts. A
        ' blank start adds nothing, even when EndValue holds a valid date.
        Dim crit As GalriVik.DataQueryCriteria
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' IsDate returns False for an EndValue that is Nothing, blank or unparseable, so a
            ' missing end drops to the single-date branch instead of reaching CDate and
            ' throwing.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                ' Start and end are used as given. No check orders them, so a start later than
                ' the end reaches the criterion unchanged.
                crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = GalriVik.DataqueryOps.between
                ' TruncDateField comes from the caller. The two-argument overload always
                ' passes True.
                crit.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Mod_DT"
                crit.value = CDate(StartValue)
                crit.op = GalriVik.DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add a DateTrunc Where clause to the query object.  The DateTime fields Mod_DT contain both date and time information.   
    ''' This method will truncate the time value before comparing.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        ' The blank check comes before IsDate, and IsDate comes before CDate. Text that fails
        ' either check adds nothing. This sets the same fields as the single-date branch of
        ' _Mod_DT_Range when TruncDateField is True.
        Dim crit As GalriVik.DataQueryCriteria
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If (IsDate(value)) Then
                crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Mod_DT"
                crit.value = CDate(value)
                crit.op = GalriVik.DataqueryOps._Equals
                crit.TruncDate = True
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add a Gt. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    ''' <remarks> Field: Mod_DT  DataType: DateTime </remarks>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As Date)
        ' A Date cannot be Nothing, so every call adds a criterion. An unassigned Date passes
        ' its default value, Date.MinValue.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Add a Lt. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    ''' <remarks> Field: Mod_DT  DataType: DateTime </remarks>
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As Date)
        ' There is no validation, as with _GreaterThan. Calling both gives a window with both
        ' ends excluded.
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Mod_DT is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type:  DateTime</remarks>
    Public Sub SetWhere_Mod_DT_IsNull()
        ' The value argument is String.Empty even though the type tag is "DateTime". No
        ' conversion is made here.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Mod_DT  is not null.
    ''' </summary>
    ''' <remarks> Data Type: DateTime</remarks>
    Public Sub SetWhere_Mod_DT_IsNotNull()
        ' Always adds. There is no input.
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Creat_BY  DataType: String </remarks>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Creat_BY is matched as the text passed, untrimmed.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        ' The trailing True matches _Creat_BY_EqualsNoCase.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        ' Differs from _Creat_BY_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' An unknown code adds nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option gives a plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Creat_BY is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' Always adds.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Creat_BY is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Creat_DT  DataType: DateTime </remarks>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Same as _Mod_DT_Equals: the IsDate guard, culture-dependent parsing and no
        ' TruncDate.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a between where clause to the query object. 
    ''' </summary>
    ''' <remarks> Use builder NewQueryCriteria to set the StartValue and the EndValue of the between clause.  Date time fields
    ''' are trunced by default.
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Always passes TruncDateField True to the three-argument overload.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Add a between where clause to the query object. 
    ''' </summary>
    ''' <remarks> Use builder NewQueryCriteria to set the StartValue and the EndValue of the between clause
    ''' </remarks>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' As in _Mod_DT_Range, a blank or unparseable start adds nothing. An unparseable end
        ' turns the call into an equality test on the start.
        Dim crit As GalriVik.DataQueryCriteria
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' Both IsDate checks must pass before CDate is applied to either value.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = GalriVik.DataqueryOps.between
                crit.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Creat_DT"
                crit.value = CDate(StartValue)
                crit.op = GalriVik.DataqueryOps._Equals
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add a DateTrunc Where clause to the query object.  The DateTime fields Creat_DT contain both date and time information.   
    ''' This method will truncate the time value before comparing.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' This sets the same fields as the fallback branch of _Creat_DT_Range with
        ' TruncDateField True.
        Dim crit As GalriVik.DataQueryCriteria
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            If (IsDate(value)) Then
                crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Creat_DT"
                crit.value = CDate(value)
                crit.op = GalriVik.DataqueryOps._Equals
                crit.TruncDate = True
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add a Gt. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    ''' <remarks> Field: Creat_DT  DataType: DateTime </remarks>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' A Date argument cannot be Nothing, so this always adds. Date.MinValue is passed as
        ' is.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Add a Lt. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    ''' <remarks> Field: Creat_DT  DataType: DateTime </remarks>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Always adds. Together with _GreaterThan, both ends are excluded.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Creat_DT is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type:  DateTime</remarks>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' Always adds. String.Empty fills the value argument.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Creat_DT  is not null.
    ''' </summary>
    ''' <remarks> Data Type: DateTime</remarks>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Mod_BY  DataType: String </remarks>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Mod_BY is matched as text, untrimmed after the blank check.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a Contains where clause to query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        ' Partial match with the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.contains, True)
    End Sub

    ''' <summary>
    ''' Add a Startswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String </remarks>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
    End Sub

    ''' <summary>
    ''' Add an Endswith where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.endswith, True)
    End Sub

    ''' <summary>
    ''' Add EqNC (Equals non case sensitive) where clause to the query object.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> DataType: String</remarks>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        ' Differs from _Mod_BY_Equals only by the trailing True.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
    End Sub

    ''' <summary>
    ''' QueryOption: "C" = "Contains", E = "Exact match", SW = "Startswith",
    ''' "EW" = "Endswith", ENC = Equals non case sensitive.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <param name="QueryOption">Use Equals if value is nothing or string.empty.</param>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' An unknown code adds nothing.
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.contains, True)
                ' An empty or Nothing option selects the plain eq.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.startswith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.endswith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Mod_BY is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type: String</remarks>
    Public Sub SetWhere_Mod_BY_IsNull()
        ' Always adds.
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Mod_BY is not null.
    ''' </summary>
    ''' <remarks> Data Type:  String </remarks>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.isnotnull)
    End Sub

    ''' <summary>
    ''' Add a Eq. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    ''' <remarks> Field: Last_Sync_DT  DataType: DateTime </remarks>
    Public Sub SetWhere_Last_Sync_DT_Equals(ByVal value As String)
        ' The IsDate guard comes before CDate. Parsing follows the current culture, and no
        ' TruncDate is set.
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim) AndAlso IsDate(value)) Then m_DataQuery.AddCriteria("Last_Sync_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
    End Sub

    ''' <summary>
    ''' Add a between where clause to the query object. 
    ''' </summary>
    ''' <remarks> Use builder NewQueryCriteria to set the StartValue and the EndValue of the between clause.  Date time fields
    ''' are trunced by default.
    ''' </remarks>
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' Delegates with TruncDateField True.
        SetWhere_Last_Sync_DT_Range(StartValue, EndValue, True)
    End Sub

    ''' <summary>
    ''' Add a between where clause to the query object. 
    ''' </summary>
    ''' <remarks> Use builder NewQueryCriteria to set the StartValue and the EndValue of the between clause
    ''' </remarks>
    Public Sub SetWhere_Last_Sync_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        Dim crit As GalriVik.DataQueryCriteria
        ' A blank start adds nothing, whatever EndValue holds.
        If (StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim)) Then
            ' The between branch needs both values to parse. Their order is not checked.
            If (IsDate(StartValue) AndAlso IsDate(EndValue)) Then
                crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Last_Sync_DT"
                crit.value = CDate(StartValue)
                crit.Endvalue = CDate(EndValue)
                crit.op = GalriVik.DataqueryOps.between
                crit.TruncDate = TruncDateField
            ElseIf (IsDate(StartValue)) Then
                crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Last_Sync_DT"
                crit.value = CDate(StartValue)
                crit.op = GalriVik.DataqueryOps._Equals
                ' With TruncDateField True, this branch matches what _Last_Sync_DT_DateTrunc
                ' sets.
                crit.TruncDate = TruncDateField
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add a DateTrunc Where clause to the query object.  The DateTime fields Last_Sync_DT contain both date and time information.   
    ''' This method will truncate the time value before comparing.
    ''' </summary>
    ''' <param name="value">Text representation of the value.</param>
    Public Sub SetWhere_Last_Sync_DT_DateTrunc(ByVal value As String)
        Dim crit As GalriVik.DataQueryCriteria
        If (value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim)) Then
            ' IsDate stops unparseable text before CDate.
            If (IsDate(value)) Then
                crit = m_DataQuery.NewQueryCriteria()
                crit.colname = "Last_Sync_DT"
                crit.value = CDate(value)
                crit.op = GalriVik.DataqueryOps._Equals
                crit.TruncDate = True
                crit.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Add a Gt. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    ''' <remarks> Field: Last_Sync_DT  DataType: DateTime </remarks>
    Public Sub SetWhere_Last_Sync_DT_GreaterThan(ByVal value As Date)
        ' Always adds, because a Date cannot be Nothing. An unset Date passes Date.MinValue.
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub

    ''' <summary>
    ''' Add a Lt. where clause to the query object. 
    ''' </summary>
    ''' <param name="value">The value to compare with.</param>
    ''' <remarks> Field: Last_Sync_DT  DataType: DateTime </remarks>
    Public Sub SetWhere_Last_Sync_DT_LessThan(ByVal value As Date)
        ' Always adds. Pairing it with _GreaterThan excludes both bounds.
        m_DataQuery.AddCriteria("Last_Sync_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Last_Sync_DT is null" (dbnull).
    ''' </summary>
    ''' <remarks> Data Type:  DateTime</remarks>
    Public Sub SetWhere_Last_Sync_DT_IsNull()
        ' Takes no input. Every call adds the criterion.
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnull)
    End Sub

    ''' <summary>
    ''' Add a where clause to query object for "field Last_Sync_DT  is not null.
    ''' </summary>
    ''' <remarks> Data Type: DateTime</remarks>
    Public Sub SetWhere_Last_Sync_DT_IsNotNull()
        ' Always adds. Combined with _IsNull on the same query, it makes a second AddCriteria
        ' call on this column.
        m_DataQuery.AddCriteria("Last_Sync_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.isnotnull)
    End Sub

End Class
