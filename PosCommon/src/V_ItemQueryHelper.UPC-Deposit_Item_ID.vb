' Builds the filter part of an item query by adding criteria to the query object inherited from
' BaseQueryHelper, one method family per column. There are seven text columns (UPC, PLU, AutoSku,
' Custom, Unit_Name_TX, Zenviria_Code_TX, Mfg_Type_Name_TX) and three columns declared "Decimal"
' (Ref_Custom_ID, Mfg_Type_CD, Deposit_Item_ID). Single-value methods call m_DataQuery.AddCriteria
' with a column name, a declared type and a DataqueryOps operator. IN_List methods fill a criteria
' object obtained from MyBase.DataQuery.NewQueryCriteria. IsNull and IsNotNull methods take no
' input. Value-taking methods add nothing when the input is Nothing, empty or only whitespace, so
' callers can pass raw input without checking it first.
Imports GalriVik

Partial Public Class V_ItemQueryHelper
Inherits BaseQueryHelper
    ''' <summary>
    ''' Turns a QueryOption code into one UPC criterion: "C" is Contains, "E" is _Equals, "SW" is
    ''' Startswith, "EW" is EndsWith, and "ENC" is _Equals with True as the fifth argument. A code
    ''' that matches no branch falls through the If chain, and nothing is added and no error is
    ''' raised.
    ''' </summary>
    Public Sub SetWhere_UPC(ByVal value As String, ByVal QueryOption As String)
      ' AndAlso short-circuits, so Trim is never called on Nothing. Trim is used only for the
      ' emptiness test. The untrimmed value is what reaches AddCriteria, so " 0123 " is matched
      ' with its spaces, while "   " adds nothing.
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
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
    ''' Builds a UPC InQuery criterion from a list rather than through AddCriteria. The object comes
    ''' from MyBase.DataQuery.NewQueryCriteria and is filled field by field. values must not be
    ''' Nothing, since Count is read without a guard.
    ''' </summary>
    Public Sub SetWhere_UPC_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        ' An empty list returns without asking for a new criteria object. Entries are not trimmed
        ' or checked, so a list holding just "" still has Count 1 and produces a criterion.
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "UPC"
            dk.op = DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull criterion on every call, with String.Empty in the value slot and no input to
    ''' validate. SetWhere_UPC_IsNotNull below mirrors it with the opposite operator.
    ''' </summary>
    Public Sub SetWhere_UPC_IsNull()
        Me.m_DataQuery.AddCriteria("UPC", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_UPC_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Fixed-operator counterpart of SetWhere_PLU with code "E", with the same blank-input guard.
    ''' It and SetWhere_PLU_EqualsNoCase differ only by the True fifth argument that the latter
    ''' passes.
    ''' </summary>
    Public Sub SetWhere_PLU_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the fifth AddCriteria
    ''' argument. In every family, only the plain Equals form leaves it out.
    ''' </summary>
    Public Sub SetWhere_PLU_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_PLU_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_PLU_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_PLU_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table as SetWhere_UPC. Trace: value "4011" with QueryOption "SW" fails the "C"
    ''' test and the "E"/empty test, then matches "SW", so it adds PLU Startswith "4011" with True.
    ''' </summary>
    Public Sub SetWhere_PLU(ByVal value As String, ByVal QueryOption As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.Contains, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.Startswith, True)
         ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps.EndsWith, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("PLU", value, "String", DataqueryOps._Equals, True)
         End If
      End If
    End Sub
    ''' <summary>
    ''' Same shape as SetWhere_UPC_IN_List, with column "PLU". A Nothing list fails on Count, and an
    ''' empty list changes nothing.
    ''' </summary>
    Public Sub SetWhere_PLU_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "PLU"
            dk.op = DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_PLU_IsNull()
        Me.m_DataQuery.AddCriteria("PLU", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_PLU_IsNotNull()
        Me.m_DataQuery.AddCriteria("PLU", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Plain equality on AutoSku, with no fifth argument. Whitespace-only input adds no criterion.
    ''' </summary>
    Public Sub SetWhere_AutoSku_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_AutoSku_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_AutoSku_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_AutoSku_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_AutoSku_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Trace with value "A7" and QueryOption "X": the value passes the guard, but no branch matches
    ''' "X", so the call returns with the query unchanged. A mistyped code therefore drops the
    ''' filter silently instead of failing.
    ''' </summary>
    Public Sub SetWhere_AutoSku(ByVal value As String, ByVal QueryOption As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.Contains, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.Startswith, True)
         ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps.EndsWith, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("AutoSku", value, "String", DataqueryOps._Equals, True)
         End If
      End If
    End Sub
    ''' <summary>
    ''' The values go into StaticInValues exactly as supplied. Blank entries are not rejected here,
    ''' unlike in the single-value AutoSku methods.
    ''' </summary>
    Public Sub SetWhere_AutoSku_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "AutoSku"
            dk.op = DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_AutoSku_IsNull()
        Me.m_DataQuery.AddCriteria("AutoSku", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_AutoSku_IsNotNull()
        Me.m_DataQuery.AddCriteria("AutoSku", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Four-part guard on a column declared "Decimal": the value is not Nothing, not blank,
    ''' IsNumeric, and CDbl of it is not zero. AndAlso stops at the first failure, so CDbl and CDec
    ''' only see text that IsNumeric accepted. Zero is treated as no filter: "0" and "0.00" add
    ''' nothing, while "12.5" adds an _Equals criterion with the Decimal 12.5.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         Me.m_DataQuery.AddCriteria("Ref_Custom_ID", CDec(value), "Decimal", DataqueryOps._Equals)
      End If
    End Sub
    ''' <summary>
    ''' No zero check here, and the value goes to AddCriteria as the original string rather than
    ''' through CDec. For example, "0" passes IsNumeric and adds Ref_Custom_ID GreaterThan "0",
    ''' declared "Decimal".
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_GreaterThan(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
         Me.m_DataQuery.AddCriteria("Ref_Custom_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
      End If
    End Sub
    ''' <summary>
    ''' Takes strings for a column declared "Decimal" and does not check them with IsNumeric. Each
    ''' entry reaches StaticInValues as given. An empty list adds nothing, and a Nothing list fails
    ''' on Count.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "Ref_Custom_ID"
            dk.op = GalriVik.DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' The value slot holds String.Empty even though the declared type is "Decimal", because the
    ''' operator is IsNull and no input is taken.
    ''' </summary>
    Public Sub SetWhere_Ref_Custom_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Custom_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Custom_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Custom is a text column, so unlike the Decimal ID methods, "0" counts as a valid value here
    ''' and is matched like any other text.
    ''' </summary>
    Public Sub SetWhere_Custom_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring-style match on Custom, passing True. Input that is only whitespace is rejected
    ''' before AddCriteria is called.
    ''' </summary>
    Public Sub SetWhere_Custom_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Custom_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same code table and guards as SetWhere_UPC, applied to Custom. An empty or Nothing
    ''' QueryOption gives plain _Equals, and an unknown code adds nothing.
    ''' </summary>
    Public Sub SetWhere_Custom(ByVal value As String, ByVal QueryOption As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Contains, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.Startswith, True)
         ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps.EndsWith, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Custom", value, "String", DataqueryOps._Equals, True)
         End If
      End If
    End Sub
    ''' <summary>
    ''' InQuery on Custom. The criteria object is filled only when the list has at least one entry.
    ''' </summary>
    Public Sub SetWhere_Custom_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "Custom"
            dk.op = DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Custom_IsNull()
        Me.m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Custom_IsNotNull()
        Me.m_DataQuery.AddCriteria("Custom", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Leading and trailing spaces survive the guard. For example, " kg" is passed to AddCriteria
    ''' as " kg", and only an all-space value is dropped.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Nothing here checks for an existing Unit_Name_TX criterion. Whether a second call adds to it
    ''' or replaces it is up to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Contains, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.Startswith, True)
         ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.EndsWith, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
    End Sub
    ''' <summary>
    ''' List form for Unit_Name_TX. It follows the same Count rule as every other IN_List method in
    ''' this class.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "Unit_Name_TX"
            dk.op = DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the IsNull test for Unit_Name_TX with no input, so it cannot be skipped by the
    ''' blank-value guard the other methods use.
    ''' </summary>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unit_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Plain equality on Zenviria_Code_TX. The value is forwarded untrimmed once it passes the
    ''' blank test.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Zenviria_Code_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Zenviria_Code_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Zenviria_Code_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Zenviria_Code_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same QueryOption codes and value rules as SetWhere_UPC, applied to Zenviria_Code_TX.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX(ByVal value As String, ByVal QueryOption As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.Contains, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.Startswith, True)
         ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps.EndsWith, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
    End Sub
    ''' <summary>
    ''' InQuery on Zenviria_Code_TX. It is built through MyBase.DataQuery.NewQueryCriteria rather
    ''' than Me.m_DataQuery.AddCriteria, like the other list methods.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "Zenviria_Code_TX"
            dk.op = DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Unconditional IsNull criterion on Zenviria_Code_TX, with String.Empty as its value.
    ''' </summary>
    Public Sub SetWhere_Zenviria_Code_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Zenviria_Code_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Zenviria_Code_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Mfg_Type_Name_TX, with no fifth argument. The text column behaves like UPC
    ''' and PLU.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_Name_TX_Equals(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_Contains(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_StartsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Startswith, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_EndsWith(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_EqualsNoCase(ByVal value As String)
        If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Same dispatch as SetWhere_UPC. Trace: value "Bulk" with QueryOption "ENC" fails "C",
    ''' "E"/empty, "SW" and "EW", then adds Mfg_Type_Name_TX _Equals "Bulk" with True.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_Name_TX(ByVal value As String, ByVal QueryOption As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
         If QueryOption = "C" Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Contains, True)
         ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals)
         ElseIf QueryOption = "SW" Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.Startswith, True)
         ElseIf QueryOption = "EW" Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps.EndsWith, True)
         ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
            Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", value, "String", DataqueryOps._Equals, True)
         End If
      End If
    End Sub
    ''' <summary>
    ''' List form for Mfg_Type_Name_TX. It does nothing for an empty list.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_Name_TX_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "Mfg_Type_Name_TX"
            dk.op = DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Type_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mfg_Type_Name_TX", String.Empty, "String", DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Same numeric guard as SetWhere_Ref_Custom_ID_Equals. A negative value such as "-3" passes
    ''' IsNumeric and is nonzero, so it is filtered on as CDec(-3), while "0" is skipped.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         Me.m_DataQuery.AddCriteria("Mfg_Type_CD", CDec(value), "Decimal", DataqueryOps._Equals)
      End If
    End Sub
    ''' <summary>
    ''' Compared with the Equals form, the zero check and the CDec conversion are both absent, so
    ''' "0" and "-1" both add a GreaterThan criterion carrying the raw string.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_GreaterThan(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
         Me.m_DataQuery.AddCriteria("Mfg_Type_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
      End If
    End Sub
    ''' <summary>
    ''' Code values stay strings in StaticInValues, with no numeric check on any entry.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "Mfg_Type_CD"
            dk.op = GalriVik.DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Mfg_Type_CD, declared "Decimal", with String.Empty as its value.
    ''' </summary>
    Public Sub SetWhere_Mfg_Type_CD_IsNull()
        Me.m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Mfg_Type_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mfg_Type_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Equality on Deposit_Item_ID only for nonzero numeric input. CDbl is evaluated only after
    ''' IsNumeric succeeds, so text such as "abc" is skipped instead of raising a cast error.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_Equals(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso CDbl(value) <> 0 Then
         Me.m_DataQuery.AddCriteria("Deposit_Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
      End If
    End Sub
    ''' <summary>
    ''' Accepts any numeric string, zero included, and passes it unconverted with declared type
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_GreaterThan(ByVal value As String)
      If Not value Is Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
         Me.m_DataQuery.AddCriteria("Deposit_Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
      End If
    End Sub
    ''' <summary>
    ''' InQuery on Deposit_Item_ID. A Nothing list fails on Count, and an empty list leaves the
    ''' query untouched.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IN_List(ByVal values As List(Of String))
        Dim dk As DataQueryCriteria
        If values.Count > 0 Then
            dk = MyBase.DataQuery.NewQueryCriteria()
            dk.colname = "Deposit_Item_ID"
            dk.op = GalriVik.DataqueryOps.InQuery
            dk.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds the Deposit_Item_ID IsNull criterion on every call. It takes no parameters, so it has
    ''' no early exit.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirror of SetWhere_Deposit_Item_ID_IsNull, using IsNotNull with the same String.Empty value
    ''' and "Decimal" type.
    ''' </summary>
    Public Sub SetWhere_Deposit_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Deposit_Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
End Class
