' Builds filter conditions for order-kit item lookups by appending criteria to the data query held
' in the inherited m_DataQuery. Each setter picks a column, a type name and a comparison, and
' hands them to AddCriteria; criteria build up across calls on the same instance. Text setters
' skip null, empty or whitespace-only input, so raw form fields can be passed straight in. Numeric
' setters also skip input that IsNumeric rejects, and the IsNull setters add their condition with
' no input at all.
Option Strict On
Option Explicit On

Imports GalriVik

Public Class OrderKitQueryHelper
    Inherits BaseQueryHelper

    ''' <summary>
    ''' Adds an exact match on Item_Name_TX without the trailing True flag that the other string
    ''' comparisons pass.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Equals(value As String)
        ' The guard treats whitespace-only text such as "   " as blank and adds nothing, but the
        ' untrimmed value is what gets stored.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    ''' <summary>
    ''' Contains, StartsWith and EndsWith all pass True as the fifth AddCriteria argument.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Item_Name_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Item_Name_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    ''' <summary>
    ''' This differs from SetWhere_Item_Name_TX_Equals only by the extra True argument to
    ''' AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Chooses the comparison from a short code, for example ("Bolt", "SW") adds StartsWith and
    ''' ("Bolt", "") adds a plain Equals; a code that matches no branch, such as "X", adds no
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Branches are tested in order, so the first one that matches decides which operator
            ' is used.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Item_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Needs no input; String.Empty is passed only to fill the value argument for the IsNull
    ''' operator.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX_IsNull()
        Me.m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' "2.5" adds Qty_NR = 2.5 as a Decimal. "0" and "abc" add nothing, so a zero quantity can't be
    ''' matched through this setter.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' IsNumeric runs first, so the conversions to Double and Decimal only ever see text it
            ' accepted.
            If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
                Me.m_DataQuery.AddCriteria("Qty_NR", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Unlike the Equals setter, zero is allowed here, so "0" adds Qty_NR &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                ' The numeric text is passed as is rather than converted to Decimal, and
                ' AddCriteria receives the "Decimal" type name with it.
                Me.m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", DataqueryOps.GreaterThan)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Matches rows where Qty_NR has no value. It is the only way to filter on a missing quantity,
    ''' since the Equals setter ignores blank input.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_IsNull()
        Me.m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Activ_YN is handled as free text, so any non-blank string is accepted, not only
    ''' single-letter flags.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_Contains(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub


    ''' <summary>
    ''' Uses the same option codes and order as SetWhere_Item_Name_TX, applied to Activ_YN.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.Contains, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.StartsWith, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.EndsWith, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub


    Public Sub SetWhere_Activ_YN_IsNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Like the quantity setter, "0" or non-numeric text adds no Item_ID criterion, and "12" adds
    ''' Item_ID = 12 as a Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
                Me.m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Passes the raw text, so "5" adds Item_ID &gt; 5 with the "Decimal" type name.
    ''' </summary>
    Public Sub SetWhere_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If

        End If
    End Sub


    Public Sub SetWhere_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


    ''' <summary>
    ''' Same zero and non-numeric skipping as Item_ID, applied to Kit_Item_ID.
    ''' </summary>
    Public Sub SetWhere_Kit_Item_ID_Equals(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) AndAlso CType(value, Double) <> 0 Then
                Me.m_DataQuery.AddCriteria("Kit_Item_ID", CType(value, Decimal), "Decimal", DataqueryOps._Equals)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Zero is accepted here, so "0" adds Kit_Item_ID &gt; 0.
    ''' </summary>
    Public Sub SetWhere_Kit_Item_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            If IsNumeric(value) Then
                Me.m_DataQuery.AddCriteria("Kit_Item_ID", value, "Decimal", DataqueryOps.GreaterThan)
            End If

        End If
    End Sub


    ''' <summary>
    ''' Adds a null test on Kit_Item_ID every time it is called, with no input check.
    ''' </summary>
    Public Sub SetWhere_Kit_Item_ID_IsNull()
        Me.m_DataQuery.AddCriteria("Kit_Item_ID", String.Empty, "Decimal", DataqueryOps.IsNull)
    End Sub


End Class
