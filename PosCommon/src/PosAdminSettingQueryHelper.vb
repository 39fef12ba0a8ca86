' Turns caller filter values for the admin settings columns into criteria on the query object
' inherited from GalriVik.BaseQueryHelper, with one group of SetWhere_ methods per column. String
' methods reject Nothing or whitespace-only input. Numeric Equals methods also need IsNumeric text
' that is not zero, and date methods need IsDate text, so raw form input can be passed straight
' in. Most methods call m_DataQuery.AddCriteria with a column name, value, type name and operator.
' The IN-list, range, date-truncation and grouped methods instead take a criteria object from
' NewQueryCriteria and fill in its fields. The class declares no fields of its own, so every call
' works only on the shared base query.
Option Strict Off
Option Explicit On

''' <summary>
''' Builds WHERE criteria over the admin settings columns. Each SetWhere_ method adds to the query
''' held by GalriVik.BaseQueryHelper, so filters from several calls combine on one query. Blank
''' input to a guarded method adds nothing rather than matching empty values.
''' </summary>
Public Class PosAdminSettingQueryHelper
    Inherits GalriVik.BaseQueryHelper
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Takes no input and fills four criteria objects from DataQuery.NewQueryCriteria with fixed
    ''' values: an Activ_YN equality to "Y", then three Name_TX tests. The second object opens a
    ''' parenthesised group and the fourth closes it. No AddCriteria call appears here, so the
    ''' effect rests entirely on the objects NewQueryCriteria hands back.
    ''' </summary>
    Public Sub SetWhere_SubmenuSettings()
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        Dim DataQueryCriteria2 As GalriVik.DataQueryCriteria
        Dim DataQueryCriteria3 As GalriVik.DataQueryCriteria
        Dim DataQueryCriteria4 As GalriVik.DataQueryCriteria

        ' This first criterion sets no DataQueryCriteriaCondition, so it keeps whatever default
        ' NewQueryCriteria gives it.
        DataQueryCriteria = DataQuery.NewQueryCriteria()
        DataQueryCriteria.colname = "Activ_YN"
        DataQueryCriteria.value = "Y"
        DataQueryCriteria.op = GalriVik.DataqueryOps._Equals



        ' StartsWith on a literal prefix, so any Name_TX that begins with these characters
        ' qualifies, not only an exact match.
        DataQueryCriteria2 = DataQuery.NewQueryCriteria()
        DataQueryCriteria2.colname = "Name_TX"
        DataQueryCriteria2.op = GalriVik.DataqueryOps.StartsWith
        DataQueryCriteria2.value = "SUBMENUNAME"
        DataQueryCriteria2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
        ' StartParen here and EndParen on DataQueryCriteria4 bracket the three Name_TX tests.
        ' Moving either flag changes which tests are grouped together.
        DataQueryCriteria2.StartParen = True

        DataQueryCriteria3 = DataQuery.NewQueryCriteria()
        DataQueryCriteria3.colname = "Name_TX"
        DataQueryCriteria3.op = GalriVik.DataqueryOps._Equals
        DataQueryCriteria3.value = "SALEDISCOUNTNAME"
        DataQueryCriteria3.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or

        ' The last member of the group differs from DataQueryCriteria3 in its condition (_And
        ' rather than _Or) and in carrying EndParen.
        DataQueryCriteria4 = DataQuery.NewQueryCriteria()
        DataQueryCriteria4.colname = "Name_TX"
        DataQueryCriteria4.op = GalriVik.DataqueryOps._Equals
        DataQueryCriteria4.value = "SALEDISCOUNTNAME"
        DataQueryCriteria4.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
        DataQueryCriteria4.EndParen = True

    End Sub
#Region " Store_ID Searches"
    ''' <summary>
    ''' Adds a parenthesised pair on Store_ID: an equality to value and an IsNULL test. The blank
    ''' check is the only guard. Unlike SetWhere_Store_ID_Equals there is no IsNumeric or zero test,
    ''' so "0" or non-numeric text is passed on unchanged, and so is untrimmed text such as " 5 ".
    ''' </summary>
    Public Sub SetWhere_Store_ID_Is_OR_IsNull(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Dim DataQueryCriteria As GalriVik.DataQueryCriteria
            Dim DataQueryCriteria2 As GalriVik.DataQueryCriteria

            DataQueryCriteria = DataQuery.NewQueryCriteria()
            DataQueryCriteria.colname = "Store_ID"
            DataQueryCriteria.value = value
            DataQueryCriteria.op = GalriVik.DataqueryOps._Equals
            DataQueryCriteria.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._Or
            ' StartParen on this criterion and EndParen on DataQueryCriteria2 keep the two
            ' Store_ID tests together as one group.
            DataQueryCriteria.StartParen = True

            DataQueryCriteria2 = DataQuery.NewQueryCriteria()
            DataQueryCriteria2.colname = "Store_ID"
            ' IsNULL needs no value, so only the column, operator, condition and closing paren are
            ' set.
            DataQueryCriteria2.op = GalriVik.DataqueryOps.IsNULL
            DataQueryCriteria2.DataQueryCriteriaCondition = GalriVik.DataQueryCriteriaCondition._And
            DataQueryCriteria2.EndParen = True

        End If
    End Sub

#End Region
#Region " Setting_ID Searches"
    ''' <summary>
    ''' The value is converted only after the blank and IsNumeric checks, so text such as "abc" is
    ''' dropped instead of making CDbl or CDec throw.
    ''' </summary>
    Public Sub SetWhere_Setting_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) _
          AndAlso IsNumeric(value) Then
            ' A zero value counts as no filter. For example, "42" adds Setting_ID = 42 as a
            ' Decimal, while "0" or "0.00" passes IsNumeric but gives CDbl 0, so nothing is added.
            If Not CDbl(value) = 0 Then
                m_DataQuery.AddCriteria("Setting_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Unlike the Equals variant, there is no zero check and the original string is passed rather
    ''' than a converted number. So "0" adds Setting_ID &gt; "0" with type name "Decimal".
    ''' </summary>
    Public Sub SetWhere_Setting_ID_GreaterThan(ByVal value As String)

        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) _
       AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Setting_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing, because Count is read without a null check. An empty list adds
    ''' nothing, and entries are neither trimmed nor checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Setting_ID_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Setting_ID"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list object is handed to StaticInValues as is. A later change to that
            ' list by the caller may therefore show up in the criterion, depending on how the
            ' property stores it.
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no input, so a criterion is requested on every call. String.Empty only fills the value
    ''' argument of AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Setting_ID_IsNull()
        m_DataQuery.AddCriteria("Setting_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Setting_ID_IsNotNull()
        m_DataQuery.AddCriteria("Setting_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region

#Region " Name_TX Searches"
    ''' <summary>
    ''' The trim is used only for the blank test. The untrimmed value is what gets added, so " abc "
    ''' matches on the text with its spaces.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains, StartsWith, EndsWith and EqualsNoCase all pass ForceCase:=True. Plain
            ' Equals leaves ForceCase at its default.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Identical to SetWhere_Name_TX_Equals apart from ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Selects the operator from a short code: "C" Contains, "E" Equals, "SW" StartsWith, "EW"
    ''' EndsWith, "ENC" Equals with ForceCase. An empty or Nothing QueryOption compares equal to
    ''' String.Empty in VB and is caught by the "E" branch first. Any other code, for example "X",
    ''' adds nothing at all.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) _
     AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same pattern as the other IN-list methods: values must not be Nothing, an empty list adds
    ''' nothing, and the list becomes StaticInValues of an InQuery criterion on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Name_TX"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded, so each call asks for another IsNULL test on Name_TX.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region
#Region " Value_TX Searches"
    ''' <summary>
    ''' Guarded like the Name_TX methods. Whitespace-only input adds nothing, but the value itself
    ''' is passed untrimmed.
    ''' </summary>
    Public Sub SetWhere_Value_TX_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with ForceCase:=True. Only the blank check limits what is accepted, so a single
    ''' character such as "a" is a valid filter.
    ''' </summary>
    Public Sub SetWhere_Value_TX_Contains(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Value_TX_StartsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Value_TX_EndsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Value_TX_Equals only by ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Value_TX_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_Name_TX: empty or Nothing maps to Equals without ForceCase,
    ''' "ENC" to Equals with it, and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Value_TX(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) _
     AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Value_TX", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Value_TX_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Value_TX"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' These null tests pass "String" as the type name to match the other Value_TX criteria. The
    ''' value argument is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Value_TX_IsNull()
        m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Value_TX_IsNotNull()
        m_DataQuery.AddCriteria("Value_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region
#Region " Store_ID Searches"
    ''' <summary>
    ''' Same conversion rules as SetWhere_Setting_ID_Equals. "7" adds Store_ID = 7 as a Decimal,
    ''' while "0", blank or non-numeric input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) _
          AndAlso IsNumeric(value) Then
            If Not CDbl(value) = 0 Then
                m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Passes the raw string with no zero check, so "0" is a valid lower bound here.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)

        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) _
       AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Store_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' Builds an InQuery on Store_ID from the caller's list. Entries are not checked as numbers
    ''' even though the column's other methods use the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Store_ID"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds an IsNULL test with no input check. SetWhere_Store_ID_Is_OR_IsNull combines this test
    ''' with an equality inside a group.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region
#Region " Reg_No_NR Searches"
    ''' <summary>
    ''' IsNumeric guards the CDbl and CDec calls, and a zero value counts as no filter. "3" adds
    ''' Reg_No_NR = 3, while "0.0" adds nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) _
          AndAlso IsNumeric(value) Then
            If Not CDbl(value) = 0 Then
                m_DataQuery.AddCriteria("Reg_No_NR", CDec(value), "Decimal", GalriVik.DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Raw string, no zero check.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_GreaterThan(ByVal value As String)

        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) _
       AndAlso IsNumeric(value) Then
            m_DataQuery.AddCriteria("Reg_No_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Reg_No_NR"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null tests on Reg_No_NR with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Reg_No_NR_IsNull()
        m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Reg_No_NR_IsNotNull()
        m_DataQuery.AddCriteria("Reg_No_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region
#Region " Encrypt_YN Searches"
    ''' <summary>
    ''' Encrypt_YN is handled with the same string operators as any text column. The value is not
    ''' limited to particular letters, so any non-blank text is accepted.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Encrypt_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Encrypt_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Encrypt_YN_Equals only by ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch as in SetWhere_Name_TX: empty or Nothing selects "E", and unrecognised codes
    ''' add nothing.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) _
     AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Encrypt_YN", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Nothing throws on Count, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Encrypt_YN"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null tests.
    ''' </summary>
    Public Sub SetWhere_Encrypt_YN_IsNull()
        m_DataQuery.AddCriteria("Encrypt_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Encrypt_YN_IsNotNull()
        m_DataQuery.AddCriteria("Encrypt_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region
#Region " Creat_DT Searches"
    ''' <summary>
    ''' Converts with CDate only after IsDate succeeds. Unlike SetWhere_Creat_DT_DateTrunc, it
    ''' leaves TruncDate unset, so the full converted date-time value is what gets compared.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) _
          AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form always asks for truncation by passing True for TruncDateField.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' StartValue is required, because a blank or Nothing start adds nothing even when EndValue is
    ''' a valid date. EndValue is not checked for blank, but IsDate fails on blank, Nothing or text,
    ''' which moves the call to the single-date branch.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) _
              AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' With both ends valid dates, one Between criterion carries the start in value and the
            ' end in Endvalue. The order of the two is not checked here, so a start later than the
            ' end is passed on as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim Criteria1 As GalriVik.DataQueryCriteria
                Criteria1 = m_DataQuery.NewQueryCriteria
                Criteria1.colname = "Creat_DT"
                Criteria1.value = CDate(StartValue)
                Criteria1.Endvalue = CDate(EndValue)
                Criteria1.op = GalriVik.DataqueryOps.Between
                Criteria1.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim Criteria1 As GalriVik.DataQueryCriteria
                Criteria1 = m_DataQuery.NewQueryCriteria
                Criteria1.colname = "Creat_DT"
                Criteria1.value = CDate(StartValue)
                Criteria1.op = GalriVik.DataqueryOps._Equals
                Criteria1.TruncDate = TruncDateField
                ' DataType is set only in this fallback branch. The Between branch leaves it at
                ' whatever NewQueryCriteria provides.
                Criteria1.DataType = "DateTime"

            End If
        End If
    End Sub
    ''' <summary>
    ''' Equivalent to the single-date branch of SetWhere_Creat_DT_Range, but TruncDate is always
    ''' True.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) _
      AndAlso Not String.IsNullOrEmpty(value.Trim()) _
      AndAlso IsDate(value) Then
            Dim criteria As GalriVik.DataQueryCriteria
            criteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "Creat_DT"
            criteria.value = CDate(value)
            criteria.op = GalriVik.DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"

        End If
    End Sub
    ''' <summary>
    ''' Takes a DateTime, so there is no blank or IsDate guard and a criterion is always requested.
    ''' Passing Nothing from VB gives DateTime.MinValue, which is still added as a bound.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Strict less-than with the same unguarded behaviour as SetWhere_Creat_DT_GreaterThan. Calling
    ''' both gives an open range without going through Between.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unguarded null test using the "DateTime" type name.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_IsNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Creat_DT_IsNotNull()
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region " Creat_BY Searches"
    ''' <summary>
    ''' Text equality on Creat_BY. The value is passed untrimmed after the blank check.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Creat_BY_Equals only by ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch: "C", "E" (also empty or Nothing), "SW", "EW" and "ENC". Anything else adds
    ''' nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) _
     AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' A Nothing list throws on Count, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Creat_BY"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null tests on Creat_BY.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IsNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Creat_BY_IsNotNull()
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region
#Region " Mod_DT Searches"
    ''' <summary>
    ''' Exact (untruncated) date equality, requested only when IsDate accepts the text.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) _
          AndAlso IsDate(value) Then
            m_DataQuery.AddCriteria("Mod_DT", CDate(value), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Defaults TruncDateField to True, as for Creat_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Mod_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' A Between criterion is used when both ends are dates. If only the start is a date, an
    ''' equality on it is used instead, and if the start is blank or not a date, nothing is added.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)

        If Not (StartValue Is Nothing) _
              AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim Criteria1 As GalriVik.DataQueryCriteria
                Criteria1 = m_DataQuery.NewQueryCriteria
                Criteria1.colname = "Mod_DT"
                Criteria1.value = CDate(StartValue)
                Criteria1.Endvalue = CDate(EndValue)
                Criteria1.op = GalriVik.DataqueryOps.Between
                Criteria1.TruncDate = TruncDateField

            ElseIf IsDate(StartValue) Then
                Dim Criteria1 As GalriVik.DataQueryCriteria
                Criteria1 = m_DataQuery.NewQueryCriteria
                Criteria1.colname = "Mod_DT"
                Criteria1.value = CDate(StartValue)
                Criteria1.op = GalriVik.DataqueryOps._Equals
                Criteria1.TruncDate = TruncDateField
                Criteria1.DataType = "DateTime"

            End If
        End If
    End Sub
    ''' <summary>
    ''' Always truncates, unlike SetWhere_Mod_DT_Equals, which compares the converted value as is.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_DateTrunc(ByVal value As String)
        If Not (value Is Nothing) _
      AndAlso Not String.IsNullOrEmpty(value.Trim()) _
      AndAlso IsDate(value) Then
            Dim criteria As GalriVik.DataQueryCriteria
            criteria = m_DataQuery.NewQueryCriteria
            criteria.colname = "Mod_DT"
            criteria.value = CDate(value)
            criteria.op = GalriVik.DataqueryOps._Equals
            criteria.TruncDate = True
            criteria.DataType = "DateTime"

        End If
    End Sub
    ''' <summary>
    ''' No guard, because DateTime cannot be Nothing. A default value is added as DateTime.MinValue.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_GreaterThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    Public Sub SetWhere_Mod_DT_LessThan(ByVal value As DateTime)
        m_DataQuery.AddCriteria("Mod_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    ''' <summary>
    ''' Unguarded null tests on Mod_DT.
    ''' </summary>
    Public Sub SetWhere_Mod_DT_IsNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNULL)
    End Sub
    Public Sub SetWhere_Mod_DT_IsNotNull()
        m_DataQuery.AddCriteria("Mod_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNULL)
    End Sub
#End Region
#Region " Mod_BY Searches"
    ''' <summary>
    ''' Text equality on Mod_BY after the blank check, without ForceCase.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Mod_BY_Equals only by ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch as for the other text columns. An empty code gives plain Equals, and an
    ''' unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) _
     AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Mod_BY", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Nothing throws on Count, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Mod_BY"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null tests on Mod_BY.
    ''' </summary>
    Public Sub SetWhere_Mod_BY_IsNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Mod_BY_IsNotNull()
        m_DataQuery.AddCriteria("Mod_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region
#Region " Activ_YN Searches"
    ''' <summary>
    ''' Activ_YN is treated as free text here, so the value is not limited to particular letters.
    ''' SetWhere_SubmenuSettings is the only place with a fixed "Y" value.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Activ_YN_Equals only by ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Code dispatch. An empty or Nothing QueryOption selects Equals without ForceCase, and an
    ''' unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) _
     AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Nothing throws on Count, and an empty list is ignored.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Activ_YN"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null tests on Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_IsNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region
#Region " Ref_POS_Settings_Type_CD Searches"
    ''' <summary>
    ''' Text equality on Ref_POS_Settings_Type_CD. The value is not looked up or validated against
    ''' any list of codes.
    ''' </summary>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_Equals(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains with ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_Contains(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_StartsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
        End If
    End Sub
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_EndsWith(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from the plain Equals variant only by ForceCase:=True.
    ''' </summary>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_EqualsNoCase(ByVal value As String)
        If Not (value Is Nothing) _
       AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as the other text columns. "C", "E" (including empty or Nothing), "SW", "EW"
    ''' and "ENC" are recognised, and any other code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD(ByVal value As String, ByVal QueryOption As String)
        If Not (value Is Nothing) _
     AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.Contains, ForceCase:=True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.StartsWith, ForceCase:=True)
            ElseIf QueryOption = "EW" Then
                m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps.EndsWith, ForceCase:=True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", value, "String", GalriVik.DataqueryOps._Equals, ForceCase:=True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' values must not be Nothing, and an empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_IN_List(ByVal values As List(Of String))
        Dim DataQueryCriteria As GalriVik.DataQueryCriteria
        If values.Count > 0 Then
            DataQueryCriteria = DataQuery.NewQueryCriteria
            DataQueryCriteria.colname = "Ref_POS_Settings_Type_CD"
            DataQueryCriteria.op = GalriVik.DataqueryOps.InQuery
            DataQueryCriteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unguarded null tests on Ref_POS_Settings_Type_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_IsNull()
        m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNULL)

    End Sub
    Public Sub SetWhere_Ref_POS_Settings_Type_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_POS_Settings_Type_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNULL)

    End Sub
#End Region

End Class
