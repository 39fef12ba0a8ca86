' Builds filter conditions for an item query on the shared m_DataQuery object, with one public
' method per column and comparison kind. Each value setter turns the caller's input into a single
' AddCriteria call that carries the column name, the value, a .NET type name ("String" or
' "Decimal") and a DataqueryOps operator. Most text columns get Equals, Contains, StartsWith,
' EndsWith and EqualsNoCase setters, plus a dispatcher that picks one of them from a short option
' code. There are also IN-list setters that fill a DataQueryCriteria from
' MyBase.DataQuery.NewQueryCriteria, and IsNull/IsNotNull setters that take no input. Value
' setters quietly ignore null or blank input, so empty screen fields add no condition. Nothing
' here runs the query; these methods only feed conditions into it.
Imports GalriVik

Partial Public Class V_ItemQueryHelper
    Inherits BaseQueryHelper
    ''' <summary>
    ''' Adds an exact-match condition on Label_Format_TX. Of this column's text setters, it is the
    ''' only one that calls AddCriteria without the trailing True argument. Equals and EqualsNoCase
    ''' pass the same column and operator and differ only in that flag.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Equals(value As String)
        ' AndAlso short-circuits, so value.Trim is never called on Nothing, and a string of only
        ' spaces fails the second test and adds nothing. The test uses a trimmed copy, but the
        ' original string is what gets sent, so " A1 " is compared with its spaces.
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            ' GetType(String).Name evaluates to "String", which tells AddCriteria what type the
            ' value is; the numeric column further down passes "Decimal" the same way.
            m_DataQuery.AddCriteria("Label_Format_TX",
                                    value,
                                    GetType(String).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Substring match on Label_Format_TX with DataqueryOps.Contains. The trailing True is passed
    ''' here and by StartsWith, EndsWith and EqualsNoCase alike.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_Contains(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Label_Format_TX",
                                    value,
                                    GetType(String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Label_Format_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Label_Format_TX",
                                    value,
                                    GetType(String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Label_Format_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Label_Format_TX",
                                    value,
                                    GetType(String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same column, value and _Equals operator as SetWhere_Label_Format_TX_Equals; the
    ''' only change is the extra True argument to AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Label_Format_TX",
                                value,
                                GetType(String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Maps a short option code to one of the five setters above: "C" to Contains, "E" to Equals,
    ''' "SW" to StartsWith, "EW" to EndsWith and "ENC" to EqualsNoCase. Any other code, such as "X",
    ''' adds nothing.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX(value As String, QueryOption As String)
        ' A blank value returns here before QueryOption is looked at, so a call with an empty
        ' value and any code adds no condition.
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                SetWhere_Label_Format_TX_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Label_Format_TX_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Label_Format_TX_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Label_Format_TX_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Label_Format_TX_EqualsNoCase(value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN condition on Label_Format_TX from a list of strings. values must not be
    ''' Nothing, because Count is read without a check; an empty list returns without creating a
    ''' criterion.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            ' The criterion object comes from MyBase.DataQuery.NewQueryCriteria rather than from
            ' m_DataQuery.AddCriteria. This method sets only colname, op and StaticInValues on it
            ' and gives no type name.
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            criteria.colname = "Label_Format_TX"
            criteria.op = DataqueryOps.InQuery
            ' The caller's list is handed over as it is, without the trimming or blank test that
            ' the single-value setters apply to their input.
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Takes no argument and has no guard, so every call makes one AddCriteria call, with
    ''' String.Empty in the value slot and DataqueryOps.IsNull as the operator.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IsNull()
        m_DataQuery.AddCriteria("Label_Format_TX",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' Mirrors IsNull but uses DataqueryOps.IsNotNull. Each call makes its own AddCriteria call, so
    ''' calling both IsNull and IsNotNull on one instance passes both conditions.
    ''' </summary>
    Public Sub SetWhere_Label_Format_TX_IsNotNull()
        m_DataQuery.AddCriteria("Label_Format_TX",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Force_Tare_YN; a call with "Y" passes "Y" with type "String",
    ''' DataqueryOps._Equals and no True flag.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_Equals(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Force_Tare_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Force_Tare_YN; an input of "y" is sent with DataqueryOps.Contains and the True
    ''' flag, and how that flag affects matching is decided inside AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_Contains(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Force_Tare_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Force_Tare_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Force_Tare_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Force_Tare_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Differs from SetWhere_Force_Tare_YN_Equals only by the True flag, so choosing between the
    ''' two means choosing that flag.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Force_Tare_YN",
                                value,
                                GetType(String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Uses the same option table as the Label_Format_TX dispatcher. ("N", "EW") goes to
    ''' SetWhere_Force_Tare_YN_EndsWith, ("N", "ENC") goes to EqualsNoCase, and a code that matches
    ''' none of the literals adds nothing.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                SetWhere_Force_Tare_YN_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Force_Tare_YN_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Force_Tare_YN_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Force_Tare_YN_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Force_Tare_YN_EqualsNoCase(value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN list such as {"Y", "N"} on Force_Tare_YN. A Nothing list throws when Count is
    ''' read, and an empty one returns with no criterion.
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            criteria.colname = "Force_Tare_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Adds an unconditional null test on Force_Tare_YN, typed as "String".
    ''' </summary>
    Public Sub SetWhere_Force_Tare_YN_IsNull()
        m_DataQuery.AddCriteria("Force_Tare_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Force_Tare_YN_IsNotNull()
        m_DataQuery.AddCriteria("Force_Tare_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Product_Group_TX; a value like "DAIRY " keeps its trailing space, because
    ''' only the emptiness test trims.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_Equals(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Product_Group_TX",
                                    value,
                                    GetType(String).Name, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_Contains(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Product_Group_TX",
                                    value,
                                    GetType(String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' Prefix match on Product_Group_TX with the True flag; "DA" is passed with
    ''' DataqueryOps.StartsWith.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_StartsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Product_Group_TX",
                                    value,
                                    GetType(String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_EndsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Product_Group_TX",
                                    value,
                                    GetType(String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Product_Group_TX",
                                value,
                                GetType(String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Routes Product_Group_TX by option code. The value is checked here and again inside the
    ''' chosen setter, and the two tests are identical, so a value that passes here always produces
    ''' a condition when the code is recognised.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                SetWhere_Product_Group_TX_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Product_Group_TX_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Product_Group_TX_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Product_Group_TX_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Product_Group_TX_EqualsNoCase(value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Builds an IN list on Product_Group_TX; the list is assigned to StaticInValues after colname
    ''' and op are set on a fresh criterion from NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            criteria.colname = "Product_Group_TX"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Product_Group_TX_IsNull()
        m_DataQuery.AddCriteria("Product_Group_TX",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull on Product_Group_TX; the value argument is String.Empty and does not come from the
    ''' caller.
    ''' </summary>
    Public Sub SetWhere_Product_Group_TX_IsNotNull()
        m_DataQuery.AddCriteria("Product_Group_TX",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Update_Base_Case_Costs_YN. No check limits the value to particular letters,
    ''' so any non-blank text, "Maybe" for instance, is sent as given.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Equals(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Update_Base_Case_Costs_YN_Contains(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Update_Base_Case_Costs_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Suffix match on Update_Base_Case_Costs_YN through DataqueryOps.EndsWith, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN",
                                value,
                                GetType(String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Dispatcher for Update_Base_Case_Costs_YN; ("Y", "C") calls the Contains setter, which
    ''' re-checks the value and then adds one condition.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                SetWhere_Update_Base_Case_Costs_YN_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Update_Base_Case_Costs_YN_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Update_Base_Case_Costs_YN_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Update_Base_Case_Costs_YN_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Update_Base_Case_Costs_YN_EqualsNoCase(value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list on Update_Base_Case_Costs_YN. Repeated items, such as {"Y", "Y"}, are passed on
    ''' unchanged because nothing here looks at the items.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            criteria.colname = "Update_Base_Case_Costs_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Update_Base_Case_Costs_YN; it takes no input and always calls AddCriteria.
    ''' </summary>
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Update_Base_Case_Costs_YN_IsNotNull()
        m_DataQuery.AddCriteria("Update_Base_Case_Costs_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Auto_Update_Cost_YN. Whitespace-only input like "  " fails the Trim test and
    ''' Nothing fails the first test, so both add nothing.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_Equals(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Auto_Update_Cost_YN_Contains(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Auto_Update_Cost_YN; for example, "N" is passed with the True flag.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Update_Cost_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Auto_Update_Cost_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Auto_Update_Cost_YN",
                                value,
                                GetType(String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Auto_Update_Cost_YN dispatcher. QueryOption is compared against literals with = joined by
    ''' Or, so both sides of each Or are evaluated; for plain string comparisons this has no side
    ''' effects.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                SetWhere_Auto_Update_Cost_YN_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Auto_Update_Cost_YN_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Auto_Update_Cost_YN_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Auto_Update_Cost_YN_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Auto_Update_Cost_YN_EqualsNoCase(value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list for Auto_Update_Cost_YN, built the same way as the others through
    ''' MyBase.DataQuery.NewQueryCriteria.
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            criteria.colname = "Auto_Update_Cost_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull on Auto_Update_Cost_YN, with type name "String".
    ''' </summary>
    Public Sub SetWhere_Auto_Update_Cost_YN_IsNotNull()
        m_DataQuery.AddCriteria("Auto_Update_Cost_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Web_Item_YN with no flag; SetWhere_Web_Item_YN_EqualsNoCase passes True for
    ''' the same operator.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_Equals(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Item_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Web_Item_YN; blank input is skipped before AddCriteria is reached.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_Contains(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Item_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Item_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Item_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Item_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Item_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Item_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Item_YN",
                                value,
                                GetType(String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Web_Item_YN dispatcher; with code "SW" and value "Y" it calls
    ''' SetWhere_Web_Item_YN_StartsWith("Y").
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                SetWhere_Web_Item_YN_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Web_Item_YN_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Web_Item_YN_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Web_Item_YN_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Web_Item_YN_EqualsNoCase(value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list for Web_Item_YN; an empty list leaves NewQueryCriteria uncalled.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            criteria.colname = "Web_Item_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' IsNull on Web_Item_YN, with no guard and no input.
    ''' </summary>
    Public Sub SetWhere_Web_Item_YN_IsNull()
        m_DataQuery.AddCriteria("Web_Item_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Web_Item_YN_IsNotNull()
        m_DataQuery.AddCriteria("Web_Item_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Web_Deactivate_YN, sent without the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN_Equals(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps._Equals)
        End If
    End Sub
    Public Sub SetWhere_Web_Deactivate_YN_Contains(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Deactivate_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
    Public Sub SetWhere_Web_Deactivate_YN_EndsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.EndsWith, True)
        End If
    End Sub
    ''' <summary>
    ''' Sends the same _Equals operator as SetWhere_Web_Deactivate_YN_Equals but adds the True flag.
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN_EqualsNoCase(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Web_Deactivate_YN",
                                value,
                                GetType(String).Name, DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Web_Deactivate_YN dispatcher; with an empty or Nothing code it takes the Equals branch, as
    ''' the other dispatchers do.
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN(value As String, QueryOption As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            If QueryOption = "C" Then
                SetWhere_Web_Deactivate_YN_Contains(value)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                SetWhere_Web_Deactivate_YN_Equals(value)
            ElseIf QueryOption = "SW" Then
                SetWhere_Web_Deactivate_YN_StartsWith(value)
            ElseIf QueryOption = "EW" Then
                SetWhere_Web_Deactivate_YN_EndsWith(value)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                SetWhere_Web_Deactivate_YN_EqualsNoCase(value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' IN list for Web_Deactivate_YN; it sets colname, op and StaticInValues in that order on the
    ''' new criterion.
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            criteria.colname = "Web_Deactivate_YN"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    Public Sub SetWhere_Web_Deactivate_YN_IsNull()
        m_DataQuery.AddCriteria("Web_Deactivate_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNull)
    End Sub
    ''' <summary>
    ''' IsNotNull on Web_Deactivate_YN, typed "String".
    ''' </summary>
    Public Sub SetWhere_Web_Deactivate_YN_IsNotNull()
        m_DataQuery.AddCriteria("Web_Deactivate_YN",
                                String.Empty,
                                GetType(String).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Numeric exact match on Ref_Web_Category_ID. "12" passes IsNumeric and CDbl gives 12, which
    ''' is non-zero, so 12D is sent typed "Decimal". "0" or "0.00" gives CDbl 0 and is skipped, so
    ''' this setter cannot filter for zero. "abc" fails IsNumeric, and AndAlso stops before CDbl,
    ''' which would throw on it.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Category_ID_Equals(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False AndAlso
            IsNumeric(value) AndAlso CDbl(value) <> 0 Then
            ' The value is converted with CType to Decimal before it is passed, whereas the text
            ' setters pass the string itself.
            m_DataQuery.AddCriteria("Ref_Web_Category_ID",
                                    CType(value, Decimal),
                                    GetType(Decimal).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Unlike Equals, there is no zero test, so "0" produces a greater-than condition. The numeric
    ''' string is passed unconverted, so "5" stays the string "5" while the type name says
    ''' "Decimal".
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Category_ID_GreaterThan(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False AndAlso
            IsNumeric(value) Then
            m_DataQuery.AddCriteria("Ref_Web_Category_ID",
                                    value,
                                    GetType(Decimal).Name, DataqueryOps.GreaterThan)
        End If
    End Sub
    ''' <summary>
    ''' The IN list on this numeric column still takes strings and does no IsNumeric test or
    ''' conversion; {"3", "7"} is assigned as it is.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Category_ID_IN_List(values As List(Of String))
        If values.Count > 0 Then
            Dim criteria As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            criteria.colname = "Ref_Web_Category_ID"
            criteria.op = DataqueryOps.InQuery
            criteria.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Null test on Ref_Web_Category_ID, typed "Decimal", with String.Empty in the value slot.
    ''' </summary>
    Public Sub SetWhere_Ref_Web_Category_ID_IsNull()
        m_DataQuery.AddCriteria("Ref_Web_Category_ID",
                                String.Empty,
                                GetType(Decimal).Name, DataqueryOps.IsNull)
    End Sub
    Public Sub SetWhere_Ref_Web_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Web_Category_ID",
                                String.Empty,
                                GetType(Decimal).Name, DataqueryOps.IsNotNull)
    End Sub
    ''' <summary>
    ''' Exact match on Prompt_For_Description_YN, with the same null-and-blank guard and no True
    ''' flag.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_Equals(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Contains on Prompt_For_Description_YN, with the True flag.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_Contains(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.Contains, True)
        End If
    End Sub
    ''' <summary>
    ''' StartsWith on Prompt_For_Description_YN with the True flag; a value of "Y" passes the guard
    ''' and is sent untrimmed.
    ''' </summary>
    Public Sub SetWhere_Prompt_For_Description_YN_StartsWith(value As String)
        If value IsNot Nothing AndAlso
         String.IsNullOrEmpty(value.Trim) = False Then
            m_DataQuery.AddCriteria("Prompt_For_Description_YN",
                                    value,
                                    GetType(String).Name, DataqueryOps.StartsWith, True)
        End If
    End Sub
End Class
