Imports GalriVik

''' <summary>
''' Collects filter criteria for the ItemScanList lookup on the query object inherited from
''' BaseQueryHelper. Each SetWhere call adds its own criterion and leaves earlier ones in place.
''' Nothing here replaces or merges a criterion set by an earlier call on the same column. Text
''' inputs that are Nothing, empty or whitespace-only add nothing, and neither do numeric or date
''' inputs that cannot be parsed. A blank input therefore leaves that column unfiltered.
''' </summary>
Public Class V_ItemLiteQueryHelper
    Inherits BaseQueryHelper
    Public Sub New()
        MyBase.New()
    End Sub
#Region "Where Item_ID"
    ''' <summary>
    ''' Filter the query where  = Item_ID
    ''' </summary>
    ''' <param name="value">Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Item_IDColumn">ItemScanList.Item_ID</seealso>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' The input must be non-blank, accepted by IsNumeric, and not equal to zero. Zero in any
        ' spelling, such as "0", "0.00" or "-0", adds no criterion, so 0 behaves like empty input
        ' and does not select rows whose Item_ID is 0. IsNumeric, CDbl and CDec all read
        ' separators under the current culture.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            ' CDec turns the checked text into a Decimal. For example, "42" becomes 42D, so the
            ' stored comparison value is numeric rather than the caller's text.
            Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Item_ID
    ''' </summary>
    ''' <param name="value">Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Item_IDColumn">ItemScanList.Item_ID</seealso>
    Public Sub SetWhere_Item_ID_NotEquals(ByVal value As String)
        ' Unlike Equals, NotEquals has no zero check, so "0" adds Item_ID <> 0. Nothing, empty and
        ' whitespace-only text add nothing.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text such as "abc" is dropped silently here instead of reaching
                ' CDec, which would throw InvalidCastException for it.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Item_ID", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Item_ID
    ''' </summary>
    ''' <param name="value">Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Item_IDColumn">ItemScanList.Item_ID</seealso>
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        ' Zero is accepted here, so "0" gives Item_ID > 0. Only Nothing, blank or non-numeric text
        ' is ignored.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= Item_ID
    ''' </summary>
    ''' <param name="value">Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Item_IDColumn">ItemScanList.Item_ID</seealso>
    Public Sub SetWhere_Item_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' This takes a Decimal, so there is no parsing or blank check and every call adds a
        ' criterion, including one for 0D. The same holds for LessThan and LessThanOrEqualTo
        ' below.
        Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Item_ID
    ''' </summary>
    ''' <param name="value">Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Item_IDColumn">ItemScanList.Item_ID</seealso>
    Public Sub SetWhere_Item_ID_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= Item_ID
    ''' </summary>
    ''' <param name="value">Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Item_IDColumn">ItemScanList.Item_ID</seealso>
    Public Sub SetWhere_Item_ID_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Item_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In Item_ID
    ''' </summary>
    ''' <param name="values">Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Item_IDColumn">ItemScanList.Item_ID</seealso>
    <Obsolete("Use SetWhere_Item_ID_In instead")>
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        ' The List(Of String) binds T to String in the generic In overload, so the behaviour is
        ' the same. The Obsolete attribute only makes callers see a compiler warning. A Nothing
        ' list is accepted, because the generic overload checks for it.
        SetWhere_Item_ID_In(values)
    End Sub
    ''' <summary>
    ''' Builds one IN-list criterion from any sequence. Nothing or an empty sequence adds no
    ''' criterion. Any is tested before items are filtered, so a sequence holding only Nothing or
    ''' DBNull items still creates a criterion, and its value list ends up empty. Duplicates are
    ''' kept exactly as given.
    ''' </summary>
    Public Sub SetWhere_Item_ID_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            ' This method sets up the object returned by NewQueryCriteria field by field instead
            ' of calling AddCriteria. The colname, op, DataType and StaticInValues set below are
            ' the whole definition of this filter.
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Item_ID"
            q1.op = DataqueryOps.InQuery
            ' The list is typed String even though Item_ID is compared as Decimal everywhere else
            ' in this region. That is why each element is turned into text with ToString below
            ' instead of being stored as T.
            q1.DataType = "String"
            ' Clear and the Add calls below need StaticInValues to be a non-Nothing list on the
            ' new criterion. Clear also makes sure the list starts empty, whatever the criterion
            ' held before.
            q1.StaticInValues.Clear()
            ' Using disposes the enumerator on every exit, including when ToString throws partway
            ' through the sequence.
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' Nothing and DBNull.Value items are skipped instead of being turned into
                    ' text. For a value type T such as Decimal or Integer, IsNot Nothing is always
                    ' true, so no item is dropped.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' ToString follows the current culture for numeric types. For example,
                        ' 12.5D becomes "12.5" where the decimal separator is a period and "12,5"
                        ' where it is a comma.
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Item_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Item_IDColumn">ItemScanList.Item_ID</seealso>
    Public Sub SetWhere_Item_ID_IsNull()
        ' No caller value is involved, so this criterion is added on every call. Used together
        ' with an Equals call on the same column, both criteria are added side by side.
        Me.m_DataQuery.AddCriteria("Item_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Item_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Item_IDColumn">ItemScanList.Item_ID</seealso>
    Public Sub SetWhere_Item_ID_IsNotNull()
        ' Like IsNull, this adds a criterion on every call and takes no input to check.
        Me.m_DataQuery.AddCriteria("Item_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Name_TX"
    ''' <summary>
    ''' Filter the query where  = Name_TX
    ''' </summary>
    ''' <param name="value">Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' Blank or whitespace-only text adds nothing. Trim is used only for the test; the
        ' untrimmed value is what gets compared, so " Milk " keeps its spaces. Equals passes no
        ' trailing flag, which is the only difference from EqualsNoCase below.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Name_TX
    ''' </summary>
    ''' <param name="value">Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX_NotEquals(ByVal value As String)
        ' These nested checks reject the same inputs as the Trim plus IsNullOrEmpty test in
        ' Equals. The value is passed on untrimmed.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Name_TX
    ''' </summary>
    ''' <param name="value">Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass True as the trailing argument,
        ' while Equals and NotEquals do not. The untrimmed value is passed on.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Name_TX
    ''' </summary>
    ''' <param name="value">Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        ' Same blank rule and trailing True as Contains. Only the operator differs.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Name_TX
    ''' </summary>
    ''' <param name="value">Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        ' Same blank rule and trailing True as Contains, with the ENDSWITH operator.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Name_TX
    ''' </summary>
    ''' <param name="value">Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        ' This differs from SetWhere_Name_TX_Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Name_TX string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank or whitespace-only value adds nothing, whatever QueryOption is. The option is
        ' only looked at once a value is present.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' QueryOption is compared with the VB = operator, under which Nothing equals
            ' String.Empty. So Nothing, "" and "E" all take the plain equality branch. An option
            ' that matches none of C, E, SW, EW or ENC adds no criterion and raises no error.
            If QueryOption = "C" Then
                ' C produces the same criterion as SetWhere_Name_TX_Contains, with the trailing
                ' True flag.
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                ' E, Nothing and "" produce the same criterion as SetWhere_Name_TX_Equals, with no
                ' trailing flag.
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after C, E, SW and EW have not matched. It adds the same
                ' criterion as SetWhere_Name_TX_EqualsNoCase.
                Me.m_DataQuery.AddCriteria("Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Name_TX
    ''' </summary>
    ''' <param name="values">Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException on Count, and an empty list adds nothing.
        ' Unlike the generic In methods of the numeric columns, items are not filtered or
        ' converted here.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Name_TX"
            q1.op = DataqueryOps.InQuery
            ' The caller's list becomes the value list as given, including blank strings and
            ' duplicates.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Name_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX_IsNull()
        ' No caller value is involved, so this criterion is added on every call.
        Me.m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Name_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Name_TXColumn">ItemScanList.Name_TX</seealso>
    Public Sub SetWhere_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Name_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Ref_Unit_CD"
    ''' <summary>
    ''' Filter the query where  = Ref_Unit_CD
    ''' </summary>
    ''' <param name="value">Ref_Unit_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Unit_CDColumn">ItemScanList.Ref_Unit_CD</seealso>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        ' Same rule as Item_ID Equals: blank, non-numeric or zero text, such as "0.00", adds no
        ' criterion. "7" becomes 7D.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Ref_Unit_CD
    ''' </summary>
    ''' <param name="value">Ref_Unit_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Unit_CDColumn">ItemScanList.Ref_Unit_CD</seealso>
    Public Sub SetWhere_Ref_Unit_CD_NotEquals(ByVal value As String)
        ' NotEquals keeps zero, so "0" adds Ref_Unit_CD <> 0. Blank text adds nothing.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text is dropped here before CDec could throw.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Ref_Unit_CD", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Ref_Unit_CD
    ''' </summary>
    ''' <param name="value">Ref_Unit_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Unit_CDColumn">ItemScanList.Ref_Unit_CD</seealso>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        ' Zero passes this check, so "0" gives Ref_Unit_CD > 0.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= Ref_Unit_CD
    ''' </summary>
    ''' <param name="value">Ref_Unit_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Unit_CDColumn">ItemScanList.Ref_Unit_CD</seealso>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' A Decimal parameter means no input check, so every call adds a criterion. LessThan and
        ' LessThanOrEqualTo below behave the same.
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Ref_Unit_CD
    ''' </summary>
    ''' <param name="value">Ref_Unit_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Unit_CDColumn">ItemScanList.Ref_Unit_CD</seealso>
    Public Sub SetWhere_Ref_Unit_CD_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= Ref_Unit_CD
    ''' </summary>
    ''' <param name="value">Ref_Unit_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Unit_CDColumn">ItemScanList.Ref_Unit_CD</seealso>
    Public Sub SetWhere_Ref_Unit_CD_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In Ref_Unit_CD
    ''' </summary>
    ''' <param name="values">Ref_Unit_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Unit_CDColumn">ItemScanList.Ref_Unit_CD</seealso>
    <Obsolete("Use SetWhere_Ref_Unit_CD_In instead")>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        ' This forwards to the generic In with T bound to String. A Nothing list is tolerated
        ' there.
        SetWhere_Ref_Unit_CD_In(values)
    End Sub
    ''' <summary>
    ''' Nothing or an empty sequence adds nothing. A sequence of only Nothing or DBNull items still
    ''' creates a criterion, with an empty value list.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Ref_Unit_CD"
            q1.op = DataqueryOps.InQuery
            ' String typing is why every element goes through ToString below, even for Decimal
            ' items.
            q1.DataType = "String"
            ' Clear needs StaticInValues to be a non-Nothing list. It also makes sure the list
            ' starts empty.
            q1.StaticInValues.Clear()
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' For a value type T, IsNot Nothing is always true, so only reference-type
                    ' items are ever skipped.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' Numeric ToString uses the current culture's decimal separator. For
                        ' example, 2.5D becomes "2.5" or "2,5".
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Ref_Unit_CD
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Ref_Unit_CDColumn">ItemScanList.Ref_Unit_CD</seealso>
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        ' This is added on every call, with no input check.
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Ref_Unit_CD
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Ref_Unit_CDColumn">ItemScanList.Ref_Unit_CD</seealso>
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Unit_CD", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Unit_Name_TX"
    ''' <summary>
    ''' Filter the query where  = Unit_Name_TX
    ''' </summary>
    ''' <param name="value">Unit_Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared untrimmed. Equals passes no trailing
        ' flag, unlike EqualsNoCase.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Unit_Name_TX
    ''' </summary>
    ''' <param name="value">Unit_Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals. The value is passed on untrimmed.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Unit_Name_TX
    ''' </summary>
    ''' <param name="value">Unit_Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX_Contains(ByVal value As String)
        ' Contains, StartsWith, EndsWith and EqualsNoCase all pass the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Unit_Name_TX
    ''' </summary>
    ''' <param name="value">Unit_Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Unit_Name_TX
    ''' </summary>
    ''' <param name="value">Unit_Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Unit_Name_TX
    ''' </summary>
    ''' <param name="value">Unit_Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Unit_Name_TX string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' With VB string =, Nothing equals "", so a Nothing option takes the E branch. Unknown
            ' codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after C, E, SW and EW have not matched.
                Me.m_DataQuery.AddCriteria("Unit_Name_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Unit_Name_TX
    ''' </summary>
    ''' <param name="values">Unit_Name_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Unit_Name_TX"
            q1.op = DataqueryOps.InQuery
            ' The caller's list is used as given, including blanks and duplicates.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Unit_Name_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Unit_Name_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Unit_Name_TXColumn">ItemScanList.Unit_Name_TX</seealso>
    Public Sub SetWhere_Unit_Name_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unit_Name_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Tax_YN"
    ''' <summary>
    ''' Filter the query where  = Tax_YN
    ''' </summary>
    ''' <param name="value">Tax_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_Equals(ByVal value As String)
        ' Blank text adds nothing. The untrimmed value is compared without the trailing flag.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Tax_YN
    ''' </summary>
    ''' <param name="value">Tax_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Tax_YN
    ''' </summary>
    ''' <param name="value">Tax_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_Contains(ByVal value As String)
        ' Contains passes the trailing True, like the other matching variants.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where success Tax_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_Is_Y()
        ' This adds Tax_YN = "Y" on every call. It uses the literal uppercase Y with no trailing
        ' flag, which is the same criterion as SetWhere_Tax_YN_Equals("Y").
        Me.m_DataQuery.AddCriteria("Tax_YN", "Y", "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Filter the query where failed Tax_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_Is_N()
        ' This adds Tax_YN = "N" on every call, which is the same criterion as
        ' SetWhere_Tax_YN_Equals("N").
        Me.m_DataQuery.AddCriteria("Tax_YN", "N", "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Tax_YN
    ''' </summary>
    ''' <param name="value">Tax_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Tax_YN
    ''' </summary>
    ''' <param name="value">Tax_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Tax_YN
    ''' </summary>
    ''' <param name="value">Tax_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Tax_YN string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' Nothing, "" and "E" all take the plain equality branch. Unrecognised codes add
            ' nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("Tax_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Tax_YN
    ''' </summary>
    ''' <param name="values">Tax_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Tax_YN"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given, including blanks and duplicates.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Tax_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Tax_YN", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Tax_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Tax_YNColumn">ItemScanList.Tax_YN</seealso>
    Public Sub SetWhere_Tax_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Tax_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Activ_YN"
    ''' <summary>
    ''' Filter the query where  = Activ_YN
    ''' </summary>
    ''' <param name="value">Activ_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        ' Blank text adds nothing. The untrimmed value is compared without the trailing flag.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Activ_YN
    ''' </summary>
    ''' <param name="value">Activ_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Activ_YN
    ''' </summary>
    ''' <param name="value">Activ_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where success Activ_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_Is_Y()
        ' This adds Activ_YN = "Y" on every call, the same as SetWhere_Activ_YN_Equals("Y").
        Me.m_DataQuery.AddCriteria("Activ_YN", "Y", "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Filter the query where failed Activ_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_Is_N()
        ' This adds Activ_YN = "N" on every call, the same as SetWhere_Activ_YN_Equals("N").
        Me.m_DataQuery.AddCriteria("Activ_YN", "N", "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Activ_YN
    ''' </summary>
    ''' <param name="value">Activ_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Activ_YN
    ''' </summary>
    ''' <param name="value">Activ_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Activ_YN
    ''' </summary>
    ''' <param name="value">Activ_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Activ_YN string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after C, E, SW and EW have not matched.
                Me.m_DataQuery.AddCriteria("Activ_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Activ_YN
    ''' </summary>
    ''' <param name="values">Activ_YN</param>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException on Count. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Activ_YN"
            q1.op = DataqueryOps.InQuery
            ' The caller's items are used unfiltered.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Activ_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Activ_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Activ_YNColumn">ItemScanList.Activ_YN</seealso>
    Public Sub SetWhere_Activ_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("Activ_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Creat_BY"
    ''' <summary>
    ''' Filter the query where  = Creat_BY
    ''' </summary>
    ''' <param name="value">Creat_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared untrimmed.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Creat_BY
    ''' </summary>
    ''' <param name="value">Creat_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Creat_BY
    ''' </summary>
    ''' <param name="value">Creat_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Creat_BY
    ''' </summary>
    ''' <param name="value">Creat_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Creat_BY
    ''' </summary>
    ''' <param name="value">Creat_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Creat_BY
    ''' </summary>
    ''' <param name="value">Creat_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Creat_BY string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("Creat_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Creat_BY
    ''' </summary>
    ''' <param name="values">Creat_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Creat_BY"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given, duplicates included.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Creat_BY
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Creat_BY
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Creat_BYColumn">ItemScanList.Creat_BY</seealso>
    Public Sub SetWhere_Creat_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_BY", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Creat_DT"
    ''' <summary>
    ''' Filter the query where  = Creat_DT
    ''' </summary>
    ''' <param name="value">Value for Creat_DT</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_DTColumn">ItemScanList.Creat_DT</seealso>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        ' Text that IsDate rejects adds nothing, so CDate never sees it and cannot throw. IsDate
        ' and CDate read the text under the current culture, so one string can name different days
        ' on machines with different day and month order.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsDate(value) Then
            ' The parsed Date keeps any time part it was given. Unlike DateTrunc and Range, this
            ' call sets no TruncDate value itself.
            Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  < > Creat_DT
    ''' </summary>
    ''' <param name="value">Value for Creat_DT</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_DTColumn">ItemScanList.Creat_DT</seealso>
    Public Sub SetWhere_Creat_DT_NotEquals(ByVal value As String)
        ' Nothing, empty and whitespace-only text add nothing. The checks are nested, but they
        ' reject the same inputs as the Equals guard.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Text that is not a date is dropped here instead of reaching CDate, which would
                ' throw InvalidCastException for it.
                If IsDate(value) Then
                    Me.m_DataQuery.AddCriteria("Creat_DT", CDate(value), "DateTime", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  between ('StartValue', 'EndValue') Creat_DT.  Defaults to truncated dates.
    ''' </summary>
    ''' <param name="StartValue">Start Value for Between</param>
    ''' <param name="EndValue">End Value for Between</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_DTColumn">ItemScanList.Creat_DT</seealso>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' This overload always passes True for TruncDateField. Callers who need the time part
        ' compared must use the three-argument overload.
        SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    ''' <summary>
    ''' Filter the query where  between ('StartValue', 'EndValue') Creat_DT
    ''' </summary>
    ''' <param name="StartValue">Start Value for Between</param>
    ''' <param name="EndValue">End Value for Between</param>
    ''' <param name="TruncDateField">Truncate Date Field in Sql Server. (Default = True)</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_DTColumn">ItemScanList.Creat_DT</seealso>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' StartValue is required. A Nothing or blank start adds nothing, even when EndValue holds
        ' a valid date.
        If StartValue IsNot Nothing AndAlso (Not String.IsNullOrEmpty((StartValue.Trim))) Then
            ' IsDate(Nothing) is False, so a missing or unparseable EndValue falls through to the
            ' single-date branch below instead of BETWEEN. Start and end are not reordered: a
            ' start later than the end is passed on as given.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim q1 As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                q1.colname = "Creat_DT"
                q1.value = CDate(StartValue)
                q1.Endvalue = CDate(EndValue)
                q1.op = DataqueryOps.BETWEEN
                q1.TruncDate = TruncDateField
            ElseIf IsDate(StartValue) Then
                Dim q2 As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
                q2.colname = "Creat_DT"
                q2.value = CDate(StartValue)
                q2.op = DataqueryOps._Equals
                q2.TruncDate = TruncDateField
                q2.DataType = "DateTime"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Creat_DT, with the date field truncated
    ''' </summary>
    ''' <param name="value">Value for Creat_DT</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_DTColumn">ItemScanList.Creat_DT</seealso>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        ' DateTrunc always sets TruncDate to True. It is otherwise the same date check as Equals,
        ' and blank or non-date text adds nothing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsDate(value) Then
            Dim q2 As DataQueryCriteria = Me.m_DataQuery.NewQueryCriteria
            q2.colname = "Creat_DT"
            q2.value = CDate(value)
            q2.op = DataqueryOps._Equals
            q2.TruncDate = True
            q2.DataType = "DateTime"
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Creat_DT
    ''' </summary>
    ''' <param name="value">Value for Creat_DT</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_DTColumn">ItemScanList.Creat_DT</seealso>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' This takes a Date, so no parsing or blank check happens and every call adds a criterion.
        ' Passing Nothing gives Date.MinValue as the comparison value.
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.GREATERTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Creat_DT
    ''' </summary>
    ''' <param name="value">Value for Creat_DT</param>
    ''' <seealso cref="ItemScanListDataTable.Creat_DTColumn">ItemScanList.Creat_DT</seealso>
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' Same as GreaterThan: Nothing becomes Date.MinValue, and every call adds a criterion.
        Me.m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Creat_DT
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Creat_DTColumn">ItemScanList.Creat_DT</seealso>
    Public Sub SetWhere_Creat_DT_IsNull()
        ' No caller value is involved, so this criterion is added on every call without any input
        ' check.
        Me.m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Creat_DT
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Creat_DTColumn">ItemScanList.Creat_DT</seealso>
    Public Sub SetWhere_Creat_DT_IsNotNull()
        Me.m_DataQuery.AddCriteria("Creat_DT", "", "DateTime", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Mod_BY"
    ''' <summary>
    ''' Filter the query where  = Mod_BY
    ''' </summary>
    ''' <param name="value">Mod_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared untrimmed.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Mod_BY
    ''' </summary>
    ''' <param name="value">Mod_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Mod_BY
    ''' </summary>
    ''' <param name="value">Mod_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Mod_BY
    ''' </summary>
    ''' <param name="value">Mod_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Mod_BY
    ''' </summary>
    ''' <param name="value">Mod_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Mod_BY
    ''' </summary>
    ''' <param name="value">Mod_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Mod_BY string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("Mod_BY", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Mod_BY
    ''' </summary>
    ''' <param name="values">Mod_BY</param>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Mod_BY"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Mod_BY
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Mod_BY
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Mod_BYColumn">ItemScanList.Mod_BY</seealso>
    Public Sub SetWhere_Mod_BY_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mod_BY", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Category_ID"
    ''' <summary>
    ''' Filter the query where  = Category_ID
    ''' </summary>
    ''' <param name="value">Category_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Category_IDColumn">ItemScanList.Category_ID</seealso>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        ' Zero in any spelling adds no criterion, so Category_ID 0 cannot be selected through
        ' Equals. Use NotEquals or the Decimal comparisons for that value.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Category_ID
    ''' </summary>
    ''' <param name="value">Category_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Category_IDColumn">ItemScanList.Category_ID</seealso>
    Public Sub SetWhere_Category_ID_NotEquals(ByVal value As String)
        ' There is no zero check here, so "0" adds Category_ID <> 0. Blank text adds nothing.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text is dropped silently instead of reaching CDec.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Category_ID", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Category_ID
    ''' </summary>
    ''' <param name="value">Category_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Category_IDColumn">ItemScanList.Category_ID</seealso>
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        ' "0" passes this check and gives Category_ID > 0.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= Category_ID
    ''' </summary>
    ''' <param name="value">Category_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Category_IDColumn">ItemScanList.Category_ID</seealso>
    Public Sub SetWhere_Category_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' A Decimal parameter means every call adds a criterion, including for 0D. The two Less
        ' methods below behave the same.
        Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Category_ID
    ''' </summary>
    ''' <param name="value">Category_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Category_IDColumn">ItemScanList.Category_ID</seealso>
    Public Sub SetWhere_Category_ID_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= Category_ID
    ''' </summary>
    ''' <param name="value">Category_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Category_IDColumn">ItemScanList.Category_ID</seealso>
    Public Sub SetWhere_Category_ID_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Category_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In Category_ID
    ''' </summary>
    ''' <param name="values">Category_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Category_IDColumn">ItemScanList.Category_ID</seealso>
    <Obsolete("Use SetWhere_Category_ID_In instead")>
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        ' This forwards to the generic In with T bound to String.
        SetWhere_Category_ID_In(values)
    End Sub
    ''' <summary>
    ''' Nothing or empty adds nothing. Nothing and DBNull items are skipped one by one, and each
    ''' kept item is stored as text.
    ''' </summary>
    Public Sub SetWhere_Category_ID_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Category_ID"
            q1.op = DataqueryOps.InQuery
            ' The String list type is why items are converted with ToString instead of being kept
            ' as T.
            q1.DataType = "String"
            ' StaticInValues must be a non-Nothing list for Clear and Add to work.
            q1.StaticInValues.Clear()
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' For a value type T, IsNot Nothing is always true.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' The culture decides the separator in the stored text of fractional
                        ' values.
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Category_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Category_IDColumn">ItemScanList.Category_ID</seealso>
    Public Sub SetWhere_Category_ID_IsNull()
        ' This is added on every call, with no input check.
        Me.m_DataQuery.AddCriteria("Category_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Category_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Category_IDColumn">ItemScanList.Category_ID</seealso>
    Public Sub SetWhere_Category_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Category_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Mfg_ID"
    ''' <summary>
    ''' Filter the query where  = Mfg_ID
    ''' </summary>
    ''' <param name="value">Mfg_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Mfg_IDColumn">ItemScanList.Mfg_ID</seealso>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        ' Blank, non-numeric or zero input adds nothing. For example, "0" and "0.0" are ignored,
        ' and "15" becomes 15D.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Mfg_ID
    ''' </summary>
    ''' <param name="value">Mfg_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Mfg_IDColumn">ItemScanList.Mfg_ID</seealso>
    Public Sub SetWhere_Mfg_ID_NotEquals(ByVal value As String)
        ' Unlike Equals, "0" is kept and gives Mfg_ID <> 0.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text is ignored here, so CDec never throws.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Mfg_ID", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Mfg_ID
    ''' </summary>
    ''' <param name="value">Mfg_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Mfg_IDColumn">ItemScanList.Mfg_ID</seealso>
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        ' Zero passes this check, so "0" gives Mfg_ID > 0.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= Mfg_ID
    ''' </summary>
    ''' <param name="value">Mfg_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Mfg_IDColumn">ItemScanList.Mfg_ID</seealso>
    Public Sub SetWhere_Mfg_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' This takes a Decimal, so every call adds a criterion. The Less variants below behave the
        ' same.
        Me.m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Mfg_ID
    ''' </summary>
    ''' <param name="value">Mfg_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Mfg_IDColumn">ItemScanList.Mfg_ID</seealso>
    Public Sub SetWhere_Mfg_ID_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= Mfg_ID
    ''' </summary>
    ''' <param name="value">Mfg_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Mfg_IDColumn">ItemScanList.Mfg_ID</seealso>
    Public Sub SetWhere_Mfg_ID_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In Mfg_ID
    ''' </summary>
    ''' <param name="values">Mfg_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Mfg_IDColumn">ItemScanList.Mfg_ID</seealso>
    <Obsolete("Use SetWhere_Mfg_ID_In instead")>
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        ' This forwards to the generic In, so a Nothing list is tolerated.
        SetWhere_Mfg_ID_In(values)
    End Sub
    ''' <summary>
    ''' Nothing or an empty sequence adds nothing. Null items are skipped, and the rest are stored
    ''' as text.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Mfg_ID"
            q1.op = DataqueryOps.InQuery
            ' Values are sent as text, hence the ToString conversion below.
            q1.DataType = "String"
            ' This relies on StaticInValues being a non-Nothing list, and it empties that list
            ' first.
            q1.StaticInValues.Clear()
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' Nothing and DBNull.Value items are skipped. For a value type T, no item is
                    ' skipped.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' Fractional items pick up the current culture's decimal separator.
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Mfg_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Mfg_IDColumn">ItemScanList.Mfg_ID</seealso>
    Public Sub SetWhere_Mfg_ID_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Mfg_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Mfg_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Mfg_IDColumn">ItemScanList.Mfg_ID</seealso>
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Mfg_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Size_TX"
    ''' <summary>
    ''' Filter the query where  = Size_TX
    ''' </summary>
    ''' <param name="value">Size_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared untrimmed, so "12 oz " keeps its
        ' trailing space.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Size_TX
    ''' </summary>
    ''' <param name="value">Size_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Size_TX
    ''' </summary>
    ''' <param name="value">Size_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Size_TX
    ''' </summary>
    ''' <param name="value">Size_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Size_TX
    ''' </summary>
    ''' <param name="value">Size_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Size_TX
    ''' </summary>
    ''' <param name="value">Size_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Size_TX string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("Size_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Size_TX
    ''' </summary>
    ''' <param name="values">Size_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Size_TX"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Size_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Size_TX", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Size_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Size_TXColumn">ItemScanList.Size_TX</seealso>
    Public Sub SetWhere_Size_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Size_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Primary_UPC_TX"
    ''' <summary>
    ''' Filter the query where  = Primary_UPC_TX
    ''' </summary>
    ''' <param name="value">Primary_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX_Equals(ByVal value As String)
        ' Blank text adds nothing. The value is compared as text and untrimmed, so leading zeros
        ' and spaces are kept as entered.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Primary_UPC_TX
    ''' </summary>
    ''' <param name="value">Primary_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Primary_UPC_TX
    ''' </summary>
    ''' <param name="value">Primary_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Primary_UPC_TX
    ''' </summary>
    ''' <param name="value">Primary_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Primary_UPC_TX
    ''' </summary>
    ''' <param name="value">Primary_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Primary_UPC_TX
    ''' </summary>
    ''' <param name="value">Primary_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Primary_UPC_TX string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("Primary_UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Primary_UPC_TX
    ''' </summary>
    ''' <param name="values">Primary_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Primary_UPC_TX"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Primary_UPC_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Primary_UPC_TX", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Primary_UPC_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Primary_UPC_TXColumn">ItemScanList.Primary_UPC_TX</seealso>
    Public Sub SetWhere_Primary_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Primary_UPC_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where EBMS_GUID"
    ''' <summary>
    ''' Filter the query where  = EBMS_GUID
    ''' </summary>
    ''' <param name="value">EBMS_GUID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared as untrimmed text.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> EBMS_GUID
    ''' </summary>
    ''' <param name="value">EBMS_GUID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains EBMS_GUID
    ''' </summary>
    ''' <param name="value">EBMS_GUID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with EBMS_GUID
    ''' </summary>
    ''' <param name="value">EBMS_GUID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with EBMS_GUID
    ''' </summary>
    ''' <param name="value">EBMS_GUID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = EBMS_GUID
    ''' </summary>
    ''' <param name="value">EBMS_GUID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by EBMS_GUID string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("EBMS_GUID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In EBMS_GUID
    ''' </summary>
    ''' <param name="values">EBMS_GUID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "EBMS_GUID"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL EBMS_GUID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("EBMS_GUID", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL EBMS_GUID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.EBMS_GUIDColumn">ItemScanList.EBMS_GUID</seealso>
    Public Sub SetWhere_EBMS_GUID_IsNotNull()
        Me.m_DataQuery.AddCriteria("EBMS_GUID", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where EBMS_Item_ID"
    ''' <summary>
    ''' Filter the query where  = EBMS_Item_ID
    ''' </summary>
    ''' <param name="value">EBMS_Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID_Equals(ByVal value As String)
        ' Blank text adds nothing. EBMS_Item_ID is compared as text, not as a number.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> EBMS_Item_ID
    ''' </summary>
    ''' <param name="value">EBMS_Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains EBMS_Item_ID
    ''' </summary>
    ''' <param name="value">EBMS_Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with EBMS_Item_ID
    ''' </summary>
    ''' <param name="value">EBMS_Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with EBMS_Item_ID
    ''' </summary>
    ''' <param name="value">EBMS_Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = EBMS_Item_ID
    ''' </summary>
    ''' <param name="value">EBMS_Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by EBMS_Item_ID string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("EBMS_Item_ID", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In EBMS_Item_ID
    ''' </summary>
    ''' <param name="values">EBMS_Item_ID</param>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "EBMS_Item_ID"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL EBMS_Item_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("EBMS_Item_ID", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL EBMS_Item_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.EBMS_Item_IDColumn">ItemScanList.EBMS_Item_ID</seealso>
    Public Sub SetWhere_EBMS_Item_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("EBMS_Item_ID", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where PLU_TX"
    ''' <summary>
    ''' Filter the query where  = PLU_TX
    ''' </summary>
    ''' <param name="value">PLU_TX</param>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX_Equals(ByVal value As String)
        ' Blank text adds nothing. PLU_TX is compared as untrimmed text, so leading zeros are kept
        ' as entered.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> PLU_TX
    ''' </summary>
    ''' <param name="value">PLU_TX</param>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains PLU_TX
    ''' </summary>
    ''' <param name="value">PLU_TX</param>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with PLU_TX
    ''' </summary>
    ''' <param name="value">PLU_TX</param>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with PLU_TX
    ''' </summary>
    ''' <param name="value">PLU_TX</param>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = PLU_TX
    ''' </summary>
    ''' <param name="value">PLU_TX</param>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by PLU_TX string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("PLU_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In PLU_TX
    ''' </summary>
    ''' <param name="values">PLU_TX</param>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "PLU_TX"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL PLU_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("PLU_TX", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL PLU_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.PLU_TXColumn">ItemScanList.PLU_TX</seealso>
    Public Sub SetWhere_PLU_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("PLU_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where No_Name_Overwrite_YN"
    ''' <summary>
    ''' Filter the query where  = No_Name_Overwrite_YN
    ''' </summary>
    ''' <param name="value">No_Name_Overwrite_YN</param>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared untrimmed.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> No_Name_Overwrite_YN
    ''' </summary>
    ''' <param name="value">No_Name_Overwrite_YN</param>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains No_Name_Overwrite_YN
    ''' </summary>
    ''' <param name="value">No_Name_Overwrite_YN</param>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where success No_Name_Overwrite_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_Is_Y()
        ' This adds No_Name_Overwrite_YN = "Y" on every call, the same as Equals("Y").
        Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", "Y", "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Filter the query where failed No_Name_Overwrite_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_Is_N()
        ' This adds No_Name_Overwrite_YN = "N" on every call, the same as Equals("N").
        Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", "N", "String", DataqueryOps._Equals)
    End Sub
    ''' <summary>
    ''' Filter the query where starts with No_Name_Overwrite_YN
    ''' </summary>
    ''' <param name="value">No_Name_Overwrite_YN</param>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with No_Name_Overwrite_YN
    ''' </summary>
    ''' <param name="value">No_Name_Overwrite_YN</param>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = No_Name_Overwrite_YN
    ''' </summary>
    ''' <param name="value">No_Name_Overwrite_YN</param>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by No_Name_Overwrite_YN string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In No_Name_Overwrite_YN
    ''' </summary>
    ''' <param name="values">No_Name_Overwrite_YN</param>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "No_Name_Overwrite_YN"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL No_Name_Overwrite_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL No_Name_Overwrite_YN
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.No_Name_Overwrite_YNColumn">ItemScanList.No_Name_Overwrite_YN</seealso>
    Public Sub SetWhere_No_Name_Overwrite_YN_IsNotNull()
        Me.m_DataQuery.AddCriteria("No_Name_Overwrite_YN", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Price_NR"
    ''' <summary>
    ''' Filter the query where  = Price_NR
    ''' </summary>
    ''' <param name="value">Price_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Price_NRColumn">ItemScanList.Price_NR</seealso>
    Public Sub SetWhere_Price_NR_Equals(ByVal value As String)
        ' A price of zero in any spelling, such as "0" or "0.00", adds no criterion, so Equals
        ' cannot select zero-priced rows. For example, "9.99" becomes 9.99D, with the separator
        ' read under the current culture.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Price_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Price_NR
    ''' </summary>
    ''' <param name="value">Price_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Price_NRColumn">ItemScanList.Price_NR</seealso>
    Public Sub SetWhere_Price_NR_NotEquals(ByVal value As String)
        ' There is no zero check here, so "0" adds Price_NR <> 0.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text such as "abc" is ignored before CDec.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Price_NR", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Price_NR
    ''' </summary>
    ''' <param name="value">Price_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Price_NRColumn">ItemScanList.Price_NR</seealso>
    Public Sub SetWhere_Price_NR_GreaterThan(ByVal value As String)
        ' "0" passes this check and gives Price_NR > 0. Blank or non-numeric text adds nothing.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Price_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= Price_NR
    ''' </summary>
    ''' <param name="value">Price_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Price_NRColumn">ItemScanList.Price_NR</seealso>
    Public Sub SetWhere_Price_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' A Decimal parameter means no input check. For example, 0D gives Price_NR >= 0. The Less
        ' variants below behave the same.
        Me.m_DataQuery.AddCriteria("Price_NR", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Price_NR
    ''' </summary>
    ''' <param name="value">Price_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Price_NRColumn">ItemScanList.Price_NR</seealso>
    Public Sub SetWhere_Price_NR_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Price_NR", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= Price_NR
    ''' </summary>
    ''' <param name="value">Price_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Price_NRColumn">ItemScanList.Price_NR</seealso>
    Public Sub SetWhere_Price_NR_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Price_NR", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In Price_NR
    ''' </summary>
    ''' <param name="values">Price_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Price_NRColumn">ItemScanList.Price_NR</seealso>
    <Obsolete("Use SetWhere_Price_NR_In instead")>
    Public Sub SetWhere_Price_NR_IN_List(ByVal values As List(Of String))
        ' This forwards to the generic In with T bound to String.
        SetWhere_Price_NR_In(values)
    End Sub
    ''' <summary>
    ''' Nothing or empty adds nothing. A sequence of only Nothing or DBNull items still creates a
    ''' criterion with an empty list.
    ''' </summary>
    Public Sub SetWhere_Price_NR_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Price_NR"
            q1.op = DataqueryOps.InQuery
            ' Prices are sent as text in this list, which is why ToString is applied below.
            q1.DataType = "String"
            ' StaticInValues must be a non-Nothing list. Clear makes sure it starts empty.
            q1.StaticInValues.Clear()
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' For a value type T such as Decimal, every item passes this check.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' ToString uses the current culture. For example, 9.99D is stored as
                        ' "9.99" or "9,99" depending on the decimal separator.
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Price_NR
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Price_NRColumn">ItemScanList.Price_NR</seealso>
    Public Sub SetWhere_Price_NR_IsNull()
        ' This is added on every call, with no input check.
        Me.m_DataQuery.AddCriteria("Price_NR", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Price_NR
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Price_NRColumn">ItemScanList.Price_NR</seealso>
    Public Sub SetWhere_Price_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Price_NR", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Store_ID"
    ''' <summary>
    ''' Filter the query where  = Store_ID
    ''' </summary>
    ''' <param name="value">Store_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Store_IDColumn">ItemScanList.Store_ID</seealso>
    Public Sub SetWhere_Store_ID_Equals(ByVal value As String)
        ' Blank, non-numeric or zero input adds nothing. For example, "0" is ignored, and "3"
        ' becomes 3D.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Store_ID
    ''' </summary>
    ''' <param name="value">Store_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Store_IDColumn">ItemScanList.Store_ID</seealso>
    Public Sub SetWhere_Store_ID_NotEquals(ByVal value As String)
        ' There is no zero check here, so "0" adds Store_ID <> 0.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text is dropped before CDec could throw.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Store_ID", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Store_ID
    ''' </summary>
    ''' <param name="value">Store_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Store_IDColumn">ItemScanList.Store_ID</seealso>
    Public Sub SetWhere_Store_ID_GreaterThan(ByVal value As String)
        ' Zero passes this check and gives Store_ID > 0.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= Store_ID
    ''' </summary>
    ''' <param name="value">Store_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Store_IDColumn">ItemScanList.Store_ID</seealso>
    Public Sub SetWhere_Store_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' A Decimal parameter means every call adds a criterion. The Less variants below behave
        ' the same.
        Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Store_ID
    ''' </summary>
    ''' <param name="value">Store_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Store_IDColumn">ItemScanList.Store_ID</seealso>
    Public Sub SetWhere_Store_ID_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= Store_ID
    ''' </summary>
    ''' <param name="value">Store_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Store_IDColumn">ItemScanList.Store_ID</seealso>
    Public Sub SetWhere_Store_ID_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Store_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In Store_ID
    ''' </summary>
    ''' <param name="values">Store_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Store_IDColumn">ItemScanList.Store_ID</seealso>
    <Obsolete("Use SetWhere_Store_ID_In instead")>
    Public Sub SetWhere_Store_ID_IN_List(ByVal values As List(Of String))
        ' This forwards to the generic In, which tolerates a Nothing list.
        SetWhere_Store_ID_In(values)
    End Sub
    ''' <summary>
    ''' Nothing or an empty sequence adds nothing. Items are stored as text after skipping Nothing
    ''' and DBNull.
    ''' </summary>
    Public Sub SetWhere_Store_ID_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Store_ID"
            q1.op = DataqueryOps.InQuery
            ' The String list type is why items go through ToString.
            q1.DataType = "String"
            ' This relies on StaticInValues being a non-Nothing list, and it empties that list
            ' first.
            q1.StaticInValues.Clear()
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' For a value type T, IsNot Nothing is always true.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' The stored text of a fractional item depends on the current culture.
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Store_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Store_IDColumn">ItemScanList.Store_ID</seealso>
    Public Sub SetWhere_Store_ID_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Store_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Store_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Store_IDColumn">ItemScanList.Store_ID</seealso>
    Public Sub SetWhere_Store_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Store_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Inventory_NR"
    ''' <summary>
    ''' Filter the query where  = Inventory_NR
    ''' </summary>
    ''' <param name="value">Inventory_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Inventory_NRColumn">ItemScanList.Inventory_NR</seealso>
    Public Sub SetWhere_Inventory_NR_Equals(ByVal value As String)
        ' Zero in any spelling adds no criterion, so Equals never selects rows with Inventory_NR
        ' 0. For example, "0.000" is ignored as well.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Inventory_NR", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Inventory_NR
    ''' </summary>
    ''' <param name="value">Inventory_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Inventory_NRColumn">ItemScanList.Inventory_NR</seealso>
    Public Sub SetWhere_Inventory_NR_NotEquals(ByVal value As String)
        ' There is no zero check here, so "0" gives Inventory_NR <> 0.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text is dropped here instead of reaching CDec.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Inventory_NR", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Inventory_NR
    ''' </summary>
    ''' <param name="value">Inventory_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Inventory_NRColumn">ItemScanList.Inventory_NR</seealso>
    Public Sub SetWhere_Inventory_NR_GreaterThan(ByVal value As String)
        ' "0" passes this check and gives Inventory_NR > 0. Negative text such as "-5" also passes
        ' IsNumeric.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Inventory_NR", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= Inventory_NR
    ''' </summary>
    ''' <param name="value">Inventory_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Inventory_NRColumn">ItemScanList.Inventory_NR</seealso>
    Public Sub SetWhere_Inventory_NR_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' A Decimal parameter means no check, so every call adds a criterion, including for
        ' negative values. The Less variants below behave the same.
        Me.m_DataQuery.AddCriteria("Inventory_NR", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Inventory_NR
    ''' </summary>
    ''' <param name="value">Inventory_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Inventory_NRColumn">ItemScanList.Inventory_NR</seealso>
    Public Sub SetWhere_Inventory_NR_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Inventory_NR", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= Inventory_NR
    ''' </summary>
    ''' <param name="value">Inventory_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Inventory_NRColumn">ItemScanList.Inventory_NR</seealso>
    Public Sub SetWhere_Inventory_NR_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Inventory_NR", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In Inventory_NR
    ''' </summary>
    ''' <param name="values">Inventory_NR</param>
    ''' <seealso cref="ItemScanListDataTable.Inventory_NRColumn">ItemScanList.Inventory_NR</seealso>
    <Obsolete("Use SetWhere_Inventory_NR_In instead")>
    Public Sub SetWhere_Inventory_NR_IN_List(ByVal values As List(Of String))
        ' This forwards to the generic In with T bound to String.
        SetWhere_Inventory_NR_In(values)
    End Sub
    ''' <summary>
    ''' Nothing or empty adds nothing. Nothing and DBNull items are skipped, and the rest are stored
    ''' as text.
    ''' </summary>
    Public Sub SetWhere_Inventory_NR_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Inventory_NR"
            q1.op = DataqueryOps.InQuery
            ' Values are sent as text, so numeric items are converted below.
            q1.DataType = "String"
            q1.StaticInValues.Clear()
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' For a value type T, no item is skipped.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' The decimal separator in the stored text follows the current culture.
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Inventory_NR
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Inventory_NRColumn">ItemScanList.Inventory_NR</seealso>
    Public Sub SetWhere_Inventory_NR_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Inventory_NR", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Inventory_NR
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Inventory_NRColumn">ItemScanList.Inventory_NR</seealso>
    Public Sub SetWhere_Inventory_NR_IsNotNull()
        Me.m_DataQuery.AddCriteria("Inventory_NR", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where UserID"
    ''' <summary>
    ''' Filter the query where  = UserID
    ''' </summary>
    ''' <param name="value">UserID</param>
    ''' <seealso cref="ItemScanListDataTable.UserIDColumn">ItemScanList.UserID</seealso>
    Public Sub SetWhere_UserID_Equals(ByVal value As String)
        ' Blank, non-numeric or zero input adds nothing. For example, "0" is ignored, and "12"
        ' becomes 12D.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("UserID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> UserID
    ''' </summary>
    ''' <param name="value">UserID</param>
    ''' <seealso cref="ItemScanListDataTable.UserIDColumn">ItemScanList.UserID</seealso>
    Public Sub SetWhere_UserID_NotEquals(ByVal value As String)
        ' Unlike Equals, "0" is kept and gives UserID <> 0.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text is ignored, so CDec never throws here.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("UserID", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > UserID
    ''' </summary>
    ''' <param name="value">UserID</param>
    ''' <seealso cref="ItemScanListDataTable.UserIDColumn">ItemScanList.UserID</seealso>
    Public Sub SetWhere_UserID_GreaterThan(ByVal value As String)
        ' Zero passes this check and gives UserID > 0.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("UserID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= UserID
    ''' </summary>
    ''' <param name="value">UserID</param>
    ''' <seealso cref="ItemScanListDataTable.UserIDColumn">ItemScanList.UserID</seealso>
    Public Sub SetWhere_UserID_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' A Decimal parameter means every call adds a criterion. The Less variants below behave
        ' the same.
        Me.m_DataQuery.AddCriteria("UserID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < UserID
    ''' </summary>
    ''' <param name="value">UserID</param>
    ''' <seealso cref="ItemScanListDataTable.UserIDColumn">ItemScanList.UserID</seealso>
    Public Sub SetWhere_UserID_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("UserID", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= UserID
    ''' </summary>
    ''' <param name="value">UserID</param>
    ''' <seealso cref="ItemScanListDataTable.UserIDColumn">ItemScanList.UserID</seealso>
    Public Sub SetWhere_UserID_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("UserID", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In UserID
    ''' </summary>
    ''' <param name="values">UserID</param>
    ''' <seealso cref="ItemScanListDataTable.UserIDColumn">ItemScanList.UserID</seealso>
    <Obsolete("Use SetWhere_UserID_In instead")>
    Public Sub SetWhere_UserID_IN_List(ByVal values As List(Of String))
        ' This forwards to the generic In, so a Nothing list is tolerated.
        SetWhere_UserID_In(values)
    End Sub
    ''' <summary>
    ''' Nothing or empty adds nothing. Items are turned into text after Nothing and DBNull are
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_UserID_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "UserID"
            q1.op = DataqueryOps.InQuery
            ' The String list type is why ToString is applied below.
            q1.DataType = "String"
            q1.StaticInValues.Clear()
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' For a value type T, IsNot Nothing is always true.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' Fractional items pick up the current culture's decimal separator.
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL UserID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.UserIDColumn">ItemScanList.UserID</seealso>
    Public Sub SetWhere_UserID_IsNull()
        ' This is added on every call, with no input check.
        Me.m_DataQuery.AddCriteria("UserID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL UserID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.UserIDColumn">ItemScanList.UserID</seealso>
    Public Sub SetWhere_UserID_IsNotNull()
        Me.m_DataQuery.AddCriteria("UserID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Warehouse_ID"
    ''' <summary>
    ''' Filter the query where  = Warehouse_ID
    ''' </summary>
    ''' <param name="value">Warehouse_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Warehouse_IDColumn">ItemScanList.Warehouse_ID</seealso>
    Public Sub SetWhere_Warehouse_ID_Equals(ByVal value As String)
        ' Zero in any spelling adds no criterion. For example, "4" becomes 4D.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Warehouse_ID
    ''' </summary>
    ''' <param name="value">Warehouse_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Warehouse_IDColumn">ItemScanList.Warehouse_ID</seealso>
    Public Sub SetWhere_Warehouse_ID_NotEquals(ByVal value As String)
        ' There is no zero check here, so "0" adds Warehouse_ID <> 0.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text is dropped before CDec.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Warehouse_ID", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Warehouse_ID
    ''' </summary>
    ''' <param name="value">Warehouse_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Warehouse_IDColumn">ItemScanList.Warehouse_ID</seealso>
    Public Sub SetWhere_Warehouse_ID_GreaterThan(ByVal value As String)
        ' "0" passes this check and gives Warehouse_ID > 0.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= Warehouse_ID
    ''' </summary>
    ''' <param name="value">Warehouse_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Warehouse_IDColumn">ItemScanList.Warehouse_ID</seealso>
    Public Sub SetWhere_Warehouse_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' A Decimal parameter means every call adds a criterion. The Less variants below behave
        ' the same.
        Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Warehouse_ID
    ''' </summary>
    ''' <param name="value">Warehouse_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Warehouse_IDColumn">ItemScanList.Warehouse_ID</seealso>
    Public Sub SetWhere_Warehouse_ID_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= Warehouse_ID
    ''' </summary>
    ''' <param name="value">Warehouse_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Warehouse_IDColumn">ItemScanList.Warehouse_ID</seealso>
    Public Sub SetWhere_Warehouse_ID_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Warehouse_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In Warehouse_ID
    ''' </summary>
    ''' <param name="values">Warehouse_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Warehouse_IDColumn">ItemScanList.Warehouse_ID</seealso>
    <Obsolete("Use SetWhere_Warehouse_ID_In instead")>
    Public Sub SetWhere_Warehouse_ID_IN_List(ByVal values As List(Of String))
        ' This forwards to the generic In with T bound to String.
        SetWhere_Warehouse_ID_In(values)
    End Sub
    ''' <summary>
    ''' Nothing or empty adds nothing. Nothing and DBNull items are skipped, and the rest become
    ''' text.
    ''' </summary>
    Public Sub SetWhere_Warehouse_ID_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Warehouse_ID"
            q1.op = DataqueryOps.InQuery
            ' Values are sent as text, hence the ToString conversion.
            q1.DataType = "String"
            q1.StaticInValues.Clear()
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' For a value type T, every item passes this check.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' The stored text follows the current culture for fractional values.
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Warehouse_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Warehouse_IDColumn">ItemScanList.Warehouse_ID</seealso>
    Public Sub SetWhere_Warehouse_ID_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Warehouse_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Warehouse_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Warehouse_IDColumn">ItemScanList.Warehouse_ID</seealso>
    Public Sub SetWhere_Warehouse_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Warehouse_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Location_ID"
    ''' <summary>
    ''' Filter the query where  = Location_ID
    ''' </summary>
    ''' <param name="value">Location_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Location_IDColumn">ItemScanList.Location_ID</seealso>
    Public Sub SetWhere_Location_ID_Equals(ByVal value As String)
        ' Blank, non-numeric or zero input adds nothing, so Location_ID 0 cannot be selected
        ' through Equals.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) AndAlso (CDbl(value) <> 0) Then
            Me.m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Location_ID
    ''' </summary>
    ''' <param name="value">Location_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Location_IDColumn">ItemScanList.Location_ID</seealso>
    Public Sub SetWhere_Location_ID_NotEquals(ByVal value As String)
        ' There is no zero check here, so "0" gives Location_ID <> 0.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                ' Non-numeric text is ignored here instead of reaching CDec.
                If IsNumeric(value) Then
                    Me.m_DataQuery.AddCriteria("Location_ID", CDec(value), "Decimal", DataqueryOps.NOTEQUAL)
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  > Location_ID
    ''' </summary>
    ''' <param name="value">Location_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Location_IDColumn">ItemScanList.Location_ID</seealso>
    Public Sub SetWhere_Location_ID_GreaterThan(ByVal value As String)
        ' Zero passes this check and gives Location_ID > 0.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) AndAlso IsNumeric(value) Then
            Me.m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GREATERTHAN)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  >= Location_ID
    ''' </summary>
    ''' <param name="value">Location_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Location_IDColumn">ItemScanList.Location_ID</seealso>
    Public Sub SetWhere_Location_ID_GreaterThanOrEqualTo(ByVal value As Decimal)
        ' A Decimal parameter means every call adds a criterion. The Less variants below behave
        ' the same.
        Me.m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.GreaterThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  < Location_ID
    ''' </summary>
    ''' <param name="value">Location_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Location_IDColumn">ItemScanList.Location_ID</seealso>
    Public Sub SetWhere_Location_ID_LessThan(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.LESSTHAN)
    End Sub
    ''' <summary>
    ''' Filter the query where  <= Location_ID
    ''' </summary>
    ''' <param name="value">Location_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Location_IDColumn">ItemScanList.Location_ID</seealso>
    Public Sub SetWhere_Location_ID_LessThanOrEqualTo(ByVal value As Decimal)
        Me.m_DataQuery.AddCriteria("Location_ID", value, "Decimal", DataqueryOps.LessThanOrEqualTo)
    End Sub
    ''' <summary>
    ''' Filter the query where  In Location_ID
    ''' </summary>
    ''' <param name="values">Location_ID</param>
    ''' <seealso cref="ItemScanListDataTable.Location_IDColumn">ItemScanList.Location_ID</seealso>
    <Obsolete("Use SetWhere_Location_ID_In instead")>
    Public Sub SetWhere_Location_ID_IN_List(ByVal values As List(Of String))
        ' This forwards to the generic In, which tolerates a Nothing list.
        SetWhere_Location_ID_In(values)
    End Sub
    ''' <summary>
    ''' Nothing or empty adds nothing. Items are stored as text after Nothing and DBNull are
    ''' skipped.
    ''' </summary>
    Public Sub SetWhere_Location_ID_In(Of T)(ByVal values As IEnumerable(Of T))
        If values IsNot Nothing AndAlso values.Any Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Location_ID"
            q1.op = DataqueryOps.InQuery
            ' The String list type is why items are converted with ToString.
            q1.DataType = "String"
            q1.StaticInValues.Clear()
            Using sList = values.GetEnumerator()
                While sList.MoveNext
                    Dim o = sList.Current
                    ' For a value type T, IsNot Nothing is always true.
                    If o IsNot Nothing AndAlso (Not IsDBNull(o)) Then
                        ' The decimal separator in the stored text depends on the current culture.
                        q1.StaticInValues.Add(o.ToString)
                    End If
                End While
            End Using
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Location_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Location_IDColumn">ItemScanList.Location_ID</seealso>
    Public Sub SetWhere_Location_ID_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Location_ID", "", "Decimal", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Location_ID
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Location_IDColumn">ItemScanList.Location_ID</seealso>
    Public Sub SetWhere_Location_ID_IsNotNull()
        Me.m_DataQuery.AddCriteria("Location_ID", "", "Decimal", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Ref_Adjust_CD"
    ''' <summary>
    ''' Filter the query where  = Ref_Adjust_CD
    ''' </summary>
    ''' <param name="value">Ref_Adjust_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD_Equals(ByVal value As String)
        ' Blank text adds nothing. Ref_Adjust_CD is compared as text, unlike the Decimal
        ' Ref_Unit_CD.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Ref_Adjust_CD
    ''' </summary>
    ''' <param name="value">Ref_Adjust_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Ref_Adjust_CD
    ''' </summary>
    ''' <param name="value">Ref_Adjust_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Ref_Adjust_CD
    ''' </summary>
    ''' <param name="value">Ref_Adjust_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Ref_Adjust_CD
    ''' </summary>
    ''' <param name="value">Ref_Adjust_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Ref_Adjust_CD
    ''' </summary>
    ''' <param name="value">Ref_Adjust_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Ref_Adjust_CD string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Ref_Adjust_CD
    ''' </summary>
    ''' <param name="values">Ref_Adjust_CD</param>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Ref_Adjust_CD"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Ref_Adjust_CD
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Ref_Adjust_CD
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Ref_Adjust_CDColumn">ItemScanList.Ref_Adjust_CD</seealso>
    Public Sub SetWhere_Ref_Adjust_CD_IsNotNull()
        Me.m_DataQuery.AddCriteria("Ref_Adjust_CD", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where UPC1_TX"
    ''' <summary>
    ''' Filter the query where  = UPC1_TX
    ''' </summary>
    ''' <param name="value">UPC1_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared untrimmed.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> UPC1_TX
    ''' </summary>
    ''' <param name="value">UPC1_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains UPC1_TX
    ''' </summary>
    ''' <param name="value">UPC1_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with UPC1_TX
    ''' </summary>
    ''' <param name="value">UPC1_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with UPC1_TX
    ''' </summary>
    ''' <param name="value">UPC1_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = UPC1_TX
    ''' </summary>
    ''' <param name="value">UPC1_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by UPC1_TX string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("UPC1_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In UPC1_TX
    ''' </summary>
    ''' <param name="values">UPC1_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "UPC1_TX"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL UPC1_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("UPC1_TX", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL UPC1_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.UPC1_TXColumn">ItemScanList.UPC1_TX</seealso>
    Public Sub SetWhere_UPC1_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC1_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where UPC2_TX"
    ''' <summary>
    ''' Filter the query where  = UPC2_TX
    ''' </summary>
    ''' <param name="value">UPC2_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared untrimmed.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> UPC2_TX
    ''' </summary>
    ''' <param name="value">UPC2_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains UPC2_TX
    ''' </summary>
    ''' <param name="value">UPC2_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with UPC2_TX
    ''' </summary>
    ''' <param name="value">UPC2_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with UPC2_TX
    ''' </summary>
    ''' <param name="value">UPC2_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = UPC2_TX
    ''' </summary>
    ''' <param name="value">UPC2_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by UPC2_TX string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("UPC2_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In UPC2_TX
    ''' </summary>
    ''' <param name="values">UPC2_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "UPC2_TX"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL UPC2_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("UPC2_TX", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL UPC2_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.UPC2_TXColumn">ItemScanList.UPC2_TX</seealso>
    Public Sub SetWhere_UPC2_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC2_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where UPC3_TX"
    ''' <summary>
    ''' Filter the query where  = UPC3_TX
    ''' </summary>
    ''' <param name="value">UPC3_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared untrimmed.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> UPC3_TX
    ''' </summary>
    ''' <param name="value">UPC3_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains UPC3_TX
    ''' </summary>
    ''' <param name="value">UPC3_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with UPC3_TX
    ''' </summary>
    ''' <param name="value">UPC3_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with UPC3_TX
    ''' </summary>
    ''' <param name="value">UPC3_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = UPC3_TX
    ''' </summary>
    ''' <param name="value">UPC3_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by UPC3_TX string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("UPC3_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In UPC3_TX
    ''' </summary>
    ''' <param name="values">UPC3_TX</param>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "UPC3_TX"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL UPC3_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("UPC3_TX", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL UPC3_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.UPC3_TXColumn">ItemScanList.UPC3_TX</seealso>
    Public Sub SetWhere_UPC3_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("UPC3_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
#Region "Where Unit_UPC_TX"
    ''' <summary>
    ''' Filter the query where  = Unit_UPC_TX
    ''' </summary>
    ''' <param name="value">Unit_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX_Equals(ByVal value As String)
        ' Blank text adds nothing, and the value is compared untrimmed.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps._Equals)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query to show results where  <> Unit_UPC_TX
    ''' </summary>
    ''' <param name="value">Unit_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX_NotEquals(ByVal value As String)
        ' This rejects the same blank inputs as Equals.
        If value IsNot Nothing Then
            If Not (System.String.IsNullOrWhiteSpace(value)) Then
                Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps.NOTEQUAL)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where contains Unit_UPC_TX
    ''' </summary>
    ''' <param name="value">Unit_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX_Contains(ByVal value As String)
        ' Contains passes the trailing True.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps.CONTAINS, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where starts with Unit_UPC_TX
    ''' </summary>
    ''' <param name="value">Unit_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps.STARTSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where ends with Unit_UPC_TX
    ''' </summary>
    ''' <param name="value">Unit_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps.ENDSWITH, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  = Unit_UPC_TX
    ''' </summary>
    ''' <param name="value">Unit_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX_EqualsNoCase(ByVal value As String)
        ' This differs from Equals only by the trailing True argument.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps._Equals, True)
        End If
    End Sub
    ''' <summary>
    ''' Filter the query by Unit_UPC_TX string matching options.
    ''' </summary>
    ''' <param name="value">Compare Value</param>
    ''' <param name="QueryOption">Matching option.  Valid options are: C = Contains, E Equals, SW = StartsWith, EW = EndsWith, ENC = Equals NoCase (default = E)</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value adds nothing, whatever the option is.
        If value IsNot Nothing AndAlso (Not String.IsNullOrEmpty((value.Trim))) Then
            ' A Nothing or "" option takes the E branch. Unknown codes add nothing.
            If QueryOption = "C" Then
                Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps.CONTAINS, True)
            ElseIf QueryOption = "E" Or QueryOption = String.Empty Then
                Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps._Equals)
            ElseIf QueryOption = "SW" Then
                Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps.STARTSWITH, True)
            ElseIf QueryOption = "EW" Then
                Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps.ENDSWITH, True)
            ElseIf QueryOption = "ENC" Or QueryOption = String.Empty Then
                ' ENC is reached only after the earlier codes have not matched.
                Me.m_DataQuery.AddCriteria("Unit_UPC_TX", value, "String", DataqueryOps._Equals, True)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  In Unit_UPC_TX
    ''' </summary>
    ''' <param name="values">Unit_UPC_TX</param>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX_IN_List(ByVal values As List(Of String))
        ' A Nothing list throws NullReferenceException. An empty list adds nothing.
        If values.Count > 0 Then
            Dim q1 As DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            q1.colname = "Unit_UPC_TX"
            q1.op = DataqueryOps.InQuery
            ' Items are used as given.
            q1.StaticInValues = values
        End If
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NULL Unit_UPC_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX_IsNull()
        ' This is added on every call.
        Me.m_DataQuery.AddCriteria("Unit_UPC_TX", "", "String", DataqueryOps.ISNULL)
    End Sub
    ''' <summary>
    ''' Filter the query where  IS NOT NULL Unit_UPC_TX
    ''' </summary>
    ''' <seealso cref="ItemScanListDataTable.Unit_UPC_TXColumn">ItemScanList.Unit_UPC_TX</seealso>
    Public Sub SetWhere_Unit_UPC_TX_IsNotNull()
        Me.m_DataQuery.AddCriteria("Unit_UPC_TX", "", "String", DataqueryOps.ISNOTNULL)
    End Sub
#End Region
End Class
