' Adds WHERE conditions to the query held in the base class's m_DataQuery, with one Public Sub for
' each column and comparison. Each method checks its input and, when the input passes, either
' calls m_DataQuery.AddCriteria with a column name, a value, a data-type string and a DataqueryOps
' operator, or fills in the fields of a DataQueryCriteria object. Conditions build up across
' calls, so a caller makes several SetWhere_ calls before the query built from m_DataQuery runs. A
' call whose input is rejected adds nothing and raises no error. Text columns get equality,
' pattern and null tests, numeric columns are passed as "Decimal", and Locked_DT gets date, range
' and ordering tests.
Imports GalriVik

Partial Public Class V_UserQueryHelper
    Inherits BaseQueryHelper

#Region "WHERE基本設定Function 自動生成"
    ' WHERE基本設定Function 自動生成
    ' Function 自動生成    

    Public Sub SetWhere_AdminUserPwId_GreaterThan(ByVal value As String)
        ' Nothing, empty and all-blank input are ignored, so " " adds no condition; input that
        ' passes is sent on untrimmed.
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            ' Text that IsNumeric rejects, such as "abc", is dropped silently. The original string
            ' is passed, not a converted number, and the "Decimal" type string tells AddCriteria
            ' how to treat it.
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("AdminUserPwId", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sets up an IN condition on AdminUserPwId. An empty list adds nothing, and a Nothing list
    ''' throws at values.Count because that check has no null guard.
    ''' </summary>
    Public Sub SetWhere_AdminUserPwId_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            ' Unlike the AddCriteria methods, this fills in the fields of a criteria object
            ' directly. The object comes from DataQuery.NewQueryCriteria, while the Locked_DT
            ' range and trunc methods get theirs from m_DataQuery.NewQueryCriteria.
            Dim oQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            oQueryCriteria.colname = "AdminUserPwId"
            oQueryCriteria.op = DataqueryOps.InQuery
            ' The list is assigned as given, so its strings are not trimmed or checked here; a
            ' non-numeric entry such as "x" reaches the criteria object as is.
            oQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Takes no input, so every call adds the condition, with no validation step.
    ''' </summary>
    Public Sub SetWhere_AdminUserPwId_IsNull()
        m_DataQuery.AddCriteria("AdminUserPwId", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_AdminUserPwId_IsNotNull()
        m_DataQuery.AddCriteria("AdminUserPwId", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Plain equality is the only text comparison here that passes no trailing Boolean to
    ''' AddCriteria; the Contains, StartsWith, EndsWith and NoCase variants all pass True.
    ''' </summary>
    Public Sub SetWhere_ChangeAdminPw_YN_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' A blank value is skipped rather than turned into an "anything contains empty" condition, so
    ''' " " adds nothing.
    ''' </summary>
    Public Sub SetWhere_ChangeAdminPw_YN_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_ChangeAdminPw_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_ChangeAdminPw_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    ''' <summary>
    ''' Uses the same _Equals operator as SetWhere_ChangeAdminPw_YN_Equals; the only difference is
    ''' the trailing True passed to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_ChangeAdminPw_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Chooses the comparison from an option code: "C" is Contains, "E" is Equals, "SW" is
    ''' StartsWith, "EW" is EndsWith, and "ENC" is Equals with the trailing True flag. Any other
    ''' code, such as "c" or "X", matches no Case and adds nothing.
    ''' </summary>
    Public Sub SetWhere_ChangeAdminPw_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps.Contains, True)
                ' Select Case takes the first Case that matches, so an empty QueryOption always
                ' lands here and gets equality without the True flag. Listing String.Empty again
                ' under "ENC" does not change where an empty option goes.
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("ChangeAdminPw_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Same IN pattern as the AdminUserPwId list method. The Y/N column gets the list of strings
    ''' exactly as supplied, for example a list holding "Y" and "N".
    ''' </summary>
    Public Sub SetWhere_ChangeAdminPw_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            oQueryCriteria.colname = "ChangeAdminPw_YN"
            oQueryCriteria.op = DataqueryOps.InQuery
            oQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional, like the other IsNull and IsNotNull methods. The column is described as
    ''' "String" here, so the type string matches the text comparisons on this column.
    ''' </summary>
    Public Sub SetWhere_ChangeAdminPw_YN_IsNull()
        m_DataQuery.AddCriteria("ChangeAdminPw_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_ChangeAdminPw_YN_IsNotNull()
        m_DataQuery.AddCriteria("ChangeAdminPw_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Home_Phone comparisons follow the same blank-value guard as the other text columns. The
    ''' value is kept as a string, so a value such as "012" keeps its leading zero.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Home_Phone_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Home_Phone_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Home_Phone_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Home_Phone_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Worked cases: ("12", "SW") adds a StartsWith condition on Home_Phone with the True flag.
    ''' ("12", "") falls into the "E" case and adds plain equality. ("", "C") adds nothing, because
    ''' the value check runs before the code is read.
    ''' </summary>
    Public Sub SetWhere_Home_Phone(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Home_Phone", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Builds the Home_Phone IN condition field by field, in the same way as the other list
    ''' methods; the list count is the only input check.
    ''' </summary>
    Public Sub SetWhere_Home_Phone_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            oQueryCriteria.colname = "Home_Phone"
            oQueryCriteria.op = DataqueryOps.InQuery
            oQueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Home_Phone_IsNull()
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Home_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Home_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Home_Extension_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Home_Extension_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Home_Extension_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Home_Extension_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Home_Extension_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' A QueryOption of Nothing compares equal to String.Empty in a Visual Basic string Select
    ''' Case, so it too takes the plain equality branch.
    ''' </summary>
    Public Sub SetWhere_Home_Extension(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Home_Extension", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' The Home_Extension list is not checked for blank entries; only an empty list is skipped.
    ''' </summary>
    Public Sub SetWhere_Home_Extension_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            oQueryCriteria.colname = "Home_Extension"
            oQueryCriteria.op = DataqueryOps.InQuery
            oQueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Home_Extension_IsNull()
        m_DataQuery.AddCriteria("Home_Extension", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Home_Extension_IsNotNull()
        m_DataQuery.AddCriteria("Home_Extension", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Cell_Phone_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Cell_Phone_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Cell_Phone_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cell_Phone_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Cell_Phone_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Codes are matched exactly as passed, with no trimming, so " C" with a leading space matches
    ''' no Case and the call adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Cell_Phone", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' A Nothing list throws at Count, as in the other IN list methods, so callers must pass at
    ''' least an empty List.
    ''' </summary>
    Public Sub SetWhere_Cell_Phone_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            oQueryCriteria.colname = "Cell_Phone"
            oQueryCriteria.op = DataqueryOps.InQuery
            oQueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cell_Phone_IsNull()
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cell_Phone_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Phone", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    Public Sub SetWhere_Cell_Extension_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Cell_Extension_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Cell_Extension_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Cell_Extension_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Cell_Extension_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Same five option codes as the other text dispatchers; if a new code is added, it must be
    ''' placed before any Case that could also match it, because only the first matching Case runs.
    ''' </summary>
    Public Sub SetWhere_Cell_Extension(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Cell_Extension", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    Public Sub SetWhere_Cell_Extension_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            oQueryCriteria.colname = "Cell_Extension"
            oQueryCriteria.op = DataqueryOps.InQuery
            oQueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Cell_Extension_IsNull()
        m_DataQuery.AddCriteria("Cell_Extension", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Cell_Extension_IsNotNull()
        m_DataQuery.AddCriteria("Cell_Extension", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Zero counts as "no filter" here: "0" or "0.00" converts through CDbl to 0 and nothing is
    ''' added.
    ''' </summary>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            If IsNumeric(value) Then
                ' The zero test uses CDbl, but the stored value uses CDec, so "12" becomes the
                ' Decimal 12 rather than the string that the GreaterThan methods pass.
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Unlike the Equals method, this has no zero check, so "0" adds Store_ID greater than 0. The
    ''' value is passed as the original string.
    ''' </summary>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Store_ID list entries stay strings even though the column's other methods use "Decimal";
    ''' they are not parsed here.
    ''' </summary>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            oQueryCriteria.colname = "Store_ID"
            oQueryCriteria.op = DataqueryOps.InQuery
            oQueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Store_ID_IsNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Store_ID_IsNotNull()
        m_DataQuery.AddCriteria("Store_ID", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Locked_YN uses the same text comparisons as the other Y/N column; an exact flag check is the
    ''' Equals call without the True flag.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Locked_YN_Contains(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.Contains, True)
        End If

    End Sub
    Public Sub SetWhere_Locked_YN_StartsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Locked_YN_EndsWith(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub

    Public Sub SetWhere_Locked_YN_EqualsNoCase(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub

    ''' <summary>
    ''' Dispatches Locked_YN comparisons by the same option codes; an unknown code leaves the query
    ''' unchanged.
    ''' </summary>
    Public Sub SetWhere_Locked_YN(ByVal value As String, ByVal QueryOption As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            Select Case QueryOption
                Case "C"
                    m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.Contains, True)
                Case "E", String.Empty
                    m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps._Equals)
                Case "SW"
                    m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.StartsWith, True)
                Case "EW"
                    m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps.EndsWith, True)
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Locked_YN", value, "String", DataqueryOps._Equals, True)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Locked_YN list entries are assigned without checks, so case and spacing are kept as
    ''' supplied.
    ''' </summary>
    Public Sub SetWhere_Locked_YN_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            oQueryCriteria.colname = "Locked_YN"
            oQueryCriteria.op = DataqueryOps.InQuery
            oQueryCriteria.StaticInValues = values
        End If
    End Sub

    Public Sub SetWhere_Locked_YN_IsNull()
        m_DataQuery.AddCriteria("Locked_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Locked_YN_IsNotNull()
        m_DataQuery.AddCriteria("Locked_YN", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Text that IsDate rejects is ignored. Accepted text is converted with CDate, so parsing
    ''' follows the current culture's date format, and TruncDate is not set here.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            If IsDate(value) Then
                m_DataQuery.AddCriteria("Locked_DT", CDate(value), "DateTime", DataqueryOps._Equals)
            End If
        End If
    End Sub
    ''' <summary>
    ''' The two-argument form forwards True for TruncDateField, so by default the range is built
    ''' with date truncation switched on.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        SetWhere_Locked_DT_Range(StartValue, EndValue, True)
    End Sub
    Public Sub SetWhere_Locked_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue gets the blank check. A Nothing or blank EndValue makes IsDate return
        ' False, so control falls to the single-date branch below.
        If (Not StartValue Is Nothing) AndAlso (StartValue.Trim <> String.Empty) Then
            ' When both values parse as dates, a Between condition is built from the start and end
            ' values. This branch sets no DataType, while the single-date branch does.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim oQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                oQueryCriteria.colname = "Locked_DT"
                oQueryCriteria.value = CDate(StartValue)
                oQueryCriteria.Endvalue = CDate(EndValue)
                oQueryCriteria.op = DataqueryOps.Between
                oQueryCriteria.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim oQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                oQueryCriteria.colname = "Locked_DT"
                oQueryCriteria.value = CDate(StartValue)
                oQueryCriteria.op = DataqueryOps._Equals
                oQueryCriteria.TruncDate = TruncDateField
                oQueryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Equivalent to the single-date branch of the range method, but with TruncDate always True.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_DateTrunc(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            If IsDate(value) Then
                Dim oQueryCriteria As DataQueryCriteria = m_DataQuery.NewQueryCriteria
                oQueryCriteria.colname = "Locked_DT"
                oQueryCriteria.value = CDate(value)
                oQueryCriteria.op = DataqueryOps._Equals
                oQueryCriteria.TruncDate = True
                oQueryCriteria.DataType = "DateTime"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes a Date rather than text, so there is no parsing or blank check. Every call adds the
    ''' condition, including one for an uninitialised Date value.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_GreaterThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Locked_DT", value, "DateTime", DataqueryOps.GreaterThan)
    End Sub
    ''' <summary>
    ''' Pairs with GreaterThan to form an open range; calling both adds two separate conditions
    ''' instead of one Between.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_LessThan(ByVal value As Date)
        m_DataQuery.AddCriteria("Locked_DT", value, "DateTime", DataqueryOps.LessThan)
    End Sub

    ''' <summary>
    ''' The column is described as "DateTime" even though the value passed is String.Empty.
    ''' </summary>
    Public Sub SetWhere_Locked_DT_IsNull()
        m_DataQuery.AddCriteria("Locked_DT", String.Empty, "DateTime", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Locked_DT_IsNotNull()
        m_DataQuery.AddCriteria("Locked_DT", String.Empty, "DateTime", DataqueryOps.IsNotNull)
    End Sub

    ''' <summary>
    ''' Same zero-skipping rule as SetWhere_Store_ID_Equals: "0" adds nothing, and "7" is added as
    ''' the Decimal 7 through CDec.
    ''' </summary>
    Public Sub SetWhere_UserPwId_Equals(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            If IsNumeric(value) Then
                If CDbl(value) <> 0 Then
                    m_DataQuery.AddCriteria("UserPwId", CDec(value), "Decimal", DataqueryOps._Equals)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' No zero check, and the untrimmed original string is passed, so " 5" becomes a condition with
    ''' that exact text typed as "Decimal".
    ''' </summary>
    Public Sub SetWhere_UserPwId_GreaterThan(ByVal value As String)
        If (Not value Is Nothing) AndAlso (value.Trim <> String.Empty) Then
            If IsNumeric(value) Then
                m_DataQuery.AddCriteria("UserPwId", value, "Decimal", DataqueryOps.GreaterThan)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the UserPwId IN condition from the raw strings, with only the empty-list check.
    ''' </summary>
    Public Sub SetWhere_UserPwId_IN_List(ByVal values As List(Of String))
        If values.Count > 0 Then
            Dim oQueryCriteria As DataQueryCriteria = DataQuery.NewQueryCriteria
            oQueryCriteria.colname = "UserPwId"
            oQueryCriteria.op = DataqueryOps.InQuery
            oQueryCriteria.StaticInValues = values
        End If
    End Sub

    ''' <summary>
    ''' Unconditional null test on UserPwId; the column is described as "Decimal", the same as its
    ''' value comparisons.
    ''' </summary>
    Public Sub SetWhere_UserPwId_IsNull()
        m_DataQuery.AddCriteria("UserPwId", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UserPwId_IsNotNull()
        m_DataQuery.AddCriteria("UserPwId", String.Empty, "Decimal", DataqueryOps.IsNotNull)
    End Sub

#End Region


End Class
