''' <summary>
''' Adds WHERE criteria for the inventory count report view to the inherited m_DataQuery, one method
''' per column and operator. Most setters skip input that is Nothing or blank. Numeric Equals
''' setters also skip non-numeric text and zero. Date setters that take strings skip text IsDate
''' rejects. Because of these guards, an unfilled input adds no criterion instead of matching empty
''' values.
''' </summary>
Public Class V_InventoryCountReportQueryHelper
    Inherits GalriVik.BaseQueryHelper
    
    ''' <summary>
    ''' The blank test trims only for checking. The untrimmed value is what gets passed, so " ABC "
    ''' is searched with its spaces. Whitespace-only input adds nothing.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Equals(ByVal value As String)
        ' AndAlso short-circuits, so Trim runs only after the Nothing check. With And, a Nothing
        ' value would throw here.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The column name, the untrimmed value and the type name "String" go to AddCriteria
            ' with the _Equals operator and no fifth argument. For input " ABC " the value handed
            ' over is " ABC " with both spaces, because the Trim in the guard only feeds the blank
            ' test and its result is thrown away.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' Contains, StartsWith, EndsWith and EqualsNoCase pass True as the fifth AddCriteria argument.
    ''' Plain Equals omits it.
    ''' </summary>
    Public Sub SetWhere_Name_TX_Contains(ByVal value As String)
        ' The guard is the same as in the Equals setter. Nothing, "" and "   " end the call with
        ' no criterion. "a" and " a" both go through, the second with its leading space.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value handed to the Contains operator is exactly what the caller typed, so "ab "
            ' is passed as three characters including the trailing space.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Name_TX_StartsWith(ByVal value As String)
        ' The blank test runs before any AddCriteria call, so a StartsWith filter with an empty
        ' prefix, which would otherwise cover every row, can't be built through this method.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith gets the trailing True, the same as Contains and EndsWith in this group.
            ' The untrimmed value is passed, so a prefix typed with a leading space keeps that
            ' space.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Name_TX_EndsWith(ByVal value As String)
        ' With AndAlso, the Trim call is reached only when value is not Nothing. A Nothing value
        ' returns quietly instead of raising NullReferenceException.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True. This is the same call the "EW" case of
            ' SetWhere_Name_TX makes, so both entry points give the same criterion.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    ''' <summary>
    ''' This uses the same Equals operator as SetWhere_Name_TX_Equals. The only difference is the
    ''' trailing True argument.
    ''' </summary>
    Public Sub SetWhere_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This is identical to the "ENC" branch of SetWhere_Name_TX. The calls
            ' SetWhere_Name_TX_EqualsNoCase(v) and SetWhere_Name_TX(v, "ENC") pass the same five
            ' arguments.
            m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' QueryOption codes are "C", "E", "SW", "EW" and "ENC", matched case-sensitively. An unknown
    ''' code, such as lowercase "c", matches no Case and adds nothing without any error.
    ''' </summary>
    Public Sub SetWhere_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' The value guard runs before QueryOption is looked at. A blank value adds nothing
        ' whatever the option is, and a good value with an unrecognised option also adds nothing.
        ' Neither case raises an error, so the caller can't tell the two apart afterwards.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Select Case tests QueryOption against each Case from the top and stops at the first
            ' one that matches. The order of the Case lines decides which branch owns a value
            ' listed twice, as String.Empty is here.
            Select Case QueryOption
                
                Case "C"
                    ' "C" makes the same call as SetWhere_Name_TX_Contains, with the Contains
                    ' operator and the trailing True.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                ' Both an empty QueryOption and Nothing land here. VB compares a Nothing string as
                ' equal to "", and Select Case runs only the first Case that matches.
                Case "E", String.Empty
                    ' SetWhere_Name_TX(v, "") and SetWhere_Name_TX(v, Nothing) both end here and
                    ' pass the same four arguments as SetWhere_Name_TX_Equals(v), with no fifth
                    ' argument.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    ' "SW" makes the same call as SetWhere_Name_TX_StartsWith. The code must be
                    ' upper case, so "sw" falls through every Case and adds nothing.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    ' "EW" makes the same call as SetWhere_Name_TX_EndsWith, with the value
                    ' untrimmed and the trailing True.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                ' Only "ENC" reaches this branch. String.Empty has already been taken by the "E"
                ' case above.
                Case "ENC", String.Empty
                    ' "ENC" differs from "E" only by the trailing True. The operator is _Equals in
                    ' both branches.
                    m_DataQuery.AddCriteria("Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    ''' <summary>
    ''' If values is Nothing, .Count raises NullReferenceException. An empty list adds no criterion.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IN_List(ByVal values As List(Of String))
        ' Only Count is tested and the entries are never read. A list holding a single Nothing or
        ' "" entry has Count 1, so it passes and is assigned below.
        If (values.Count > 0) Then
            ' The criterion is obtained from NewQueryCriteria and its fields are set one by one,
            ' rather than going through AddCriteria.
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Name_TX"
            ' Only colname, op and StaticInValues are assigned here. No value, Endvalue or
            ' DataType is set, while the date Equals fallback in the Range setters sets DataType
            ' "DateTime" explicitly.
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not checked. Blank, duplicate or padded strings go through as given.
            incrit.StaticInValues = values
        End If
    End Sub
    
    ''' <summary>
    ''' No input is taken. String.Empty fills the value parameter because the operator needs only
    ''' the column and type.
    ''' </summary>
    Public Sub SetWhere_Name_TX_IsNull()
        ' There is no guard because there is no input. Each call makes its own AddCriteria call,
        ' and nothing here stops it being called twice or together with SetWhere_Name_TX_IsNotNull
        ' on the same column.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Name_TX_IsNotNull()
        ' This mirrors IsNull with only the operator changed. String.Empty again fills the value
        ' slot and "String" the type slot.
        m_DataQuery.AddCriteria("Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Ref_Count_Sts_CD is compared as text. Leading zeros or padding in codes must match the
    ''' stored form.
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' No numeric check is made on this code column, so "A1" and "01" are both accepted and
            ' passed untrimmed with type "String".
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Count_Sts_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True on the status code. The blank guard means an empty
            ' search box adds no criterion instead of one matching every code.
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Count_Sts_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This is the StartsWith form of the status-code filter. The value is passed as typed,
            ' including any leading or trailing spaces.
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Count_Sts_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True. The value reaches AddCriteria only when it holds at
            ' least one non-space character.
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Count_Sts_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' _Equals with the trailing True is the only thing that separates this call from
            ' SetWhere_Ref_Count_Sts_CD_Equals.
            m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Empty or Nothing QueryOption takes the "E" case,
    ''' and unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD(ByVal value As String, ByVal QueryOption As String)
        ' Both a blank value and an unrecognised QueryOption end the method without adding
        ' anything, and the caller gets no indication which one caused it.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    ' "C" maps to Contains with the trailing True, the same call as
                    ' SetWhere_Ref_Count_Sts_CD_Contains.
                    m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' Passing "" or Nothing as QueryOption gives the same criterion as
                    ' SetWhere_Ref_Count_Sts_CD_Equals.
                    m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' "ENC" is the only code that reaches here, and it passes _Equals with the
                    ' trailing True.
                    m_DataQuery.AddCriteria("Ref_Count_Sts_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    ''' <summary>
    ''' If values is Nothing, .Count throws. An empty list adds nothing. Entries are passed
    ''' unchecked.
    ''' </summary>
    Public Sub SetWhere_Ref_Count_Sts_CD_IN_List(ByVal values As List(Of String))
        ' An empty list skips everything below, so no criterion object is requested from
        ' DataQuery.
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Ref_Count_Sts_CD"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list is assigned as the in-values without trimming, de-duplicating or
            ' checking entries.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Count_Sts_CD_IsNull()
        ' String.Empty fills the value slot. IsNull needs only the column and type, so no caller
        ' input is involved.
        m_DataQuery.AddCriteria("Ref_Count_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Ref_Count_Sts_CD_IsNotNull()
        ' This is the negated partner of SetWhere_Ref_Count_Sts_CD_IsNull, with the same arguments
        ' apart from the operator.
        m_DataQuery.AddCriteria("Ref_Count_Sts_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' The IsDate guard means unparseable text adds nothing instead of letting CType throw
    ''' InvalidCastException. IsDate and CType both parse with the current culture, so a day/month
    ''' string can resolve to different dates on different machines.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_Equals(ByVal value As String)
        ' The three tests run left to right and stop at the first failure, so CType below only
        ' ever sees text that IsDate accepted. Text with a time part keeps that time after
        ' conversion, because a Date holds both a date and a time of day, and this path passes
        ' that full value.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' This path sets no TruncDate. SetWhere_Inventory_Count_DT_DateTrunc is the variant
            ' that sets it True.
            m_DataQuery.AddCriteria("Inventory_Count_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' The two-argument overload always passes TruncDateField = True.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The strings are forwarded untouched to the three-argument overload, and all checking
        ' happens there. This method itself can't fail on a Nothing argument.
        Call SetWhere_Inventory_Count_DT_Range(StartValue, EndValue, True)
    End Sub
    
    ''' <summary>
    ''' Outcomes depend on the inputs. If StartValue is Nothing or blank, nothing is added. If both
    ''' values parse, the criterion is Between Start and End. If Start parses but End is missing or
    ''' unparseable, the criterion is Equals on Start. If Start doesn't parse, nothing is added. An
    ''' EndValue given alone never adds anything, and Start later than End is neither swapped nor
    ''' rejected.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue gets the Nothing and blank checks. EndValue is tested only through
        ' IsDate below.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(Nothing) returns False. A Nothing EndValue therefore falls to the Equals
            ' branch without throwing.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim incrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                incrit.colname = "Inventory_Count_DT"
                ' IsDate has already accepted StartValue and EndValue by this point, so neither
                ' CType conversion can throw here. Both are parsed with the same current culture
                ' that IsDate used.
                incrit.value = CType(StartValue, Date)
                incrit.Endvalue = CType(EndValue, Date)
                incrit.op = GalriVik.DataqueryOps.Between
                ' The caller's flag is stored as given. The two-argument overload passes True, so
                ' that path always gets TruncDate True on the Between criterion.
                incrit.TruncDate = TruncDateField
            Else
                ' When EndValue isn't a date, only Start is used, so a bad End quietly turns a
                ' range into a single-date match.
                If IsDate(StartValue) Then
                    Dim incrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    incrit.colname = "Inventory_Count_DT"
                    incrit.value = CType(StartValue, Date)
                    incrit.op = GalriVik.DataqueryOps._Equals
                    incrit.TruncDate = TruncDateField
                    ' DataType is set explicitly on this Equals fallback, while the Between branch
                    ' above assigns no DataType.
                    incrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' This is the same guard as _Equals, but TruncDate is always True whatever the caller wants.
    ''' The Range overloads let the caller choose.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_DateTrunc(ByVal value As String)
        ' The guard is the same three-step check as SetWhere_Inventory_Count_DT_Equals, so
        ' unparseable or blank text returns without requesting a criterion object.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim incrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            incrit.colname = "Inventory_Count_DT"
            ' Any time of day in the text is kept in the Date stored in value. Only the TruncDate
            ' flag set below marks the criterion as date-truncated.
            incrit.value = CType(value, Date)
            incrit.op = GalriVik.DataqueryOps._Equals
            ' The flag is fixed at True, unlike the three-argument Range overload, which takes it
            ' from the caller.
            incrit.TruncDate = True
            incrit.DataType = "DateTime"
        End If
    End Sub
    
    ''' <summary>
    ''' This takes a Date, so nothing is parsed and nothing is skipped. Date is a value type, so a
    ''' Nothing argument arrives as the default Date value and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_GreaterThan(ByVal value As Date)
        ' There is no guard because a Date argument can't be blank or Nothing. A value built from
        ' the current time carries its time of day into the criterion.
        m_DataQuery.AddCriteria("Inventory_Count_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    
    Public Sub SetWhere_Inventory_Count_DT_LessThan(ByVal value As Date)
        ' Calling GreaterThan and LessThan on this column gives two separate criteria, not the
        ' single Between criterion that the Range setters build.
        m_DataQuery.AddCriteria("Inventory_Count_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    
    ''' <summary>
    ''' DataType "DateTime" is given even though the value slot holds String.Empty.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_DT_IsNull()
        ' This takes no input and has no guard. String.Empty sits in the value slot with type
        ' "DateTime".
        m_DataQuery.AddCriteria("Inventory_Count_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Inventory_Count_DT_IsNotNull()
        ' This is the negated partner of SetWhere_Inventory_Count_DT_IsNull, with the same
        ' arguments apart from the operator.
        m_DataQuery.AddCriteria("Inventory_Count_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Status is a separate text column from Ref_Count_Sts_CD. Each gets its own criterion.
    ''' </summary>
    Public Sub SetWhere_Status_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value is passed untrimmed, so " Open" and "Open" are different filters for this
            ' text column.
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Status_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True. The blank guard keeps an empty Status field from
            ' producing a criterion.
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Status_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True. A whitespace-only prefix is rejected by the guard
            ' above.
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Status_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True and the value as typed.
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Status_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The same _Equals operator as SetWhere_Status_Equals, plus the trailing True.
            m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Empty or Nothing QueryOption takes the "E" case,
    ''' and only "ENC" reaches the last branch.
    ''' </summary>
    Public Sub SetWhere_Status(ByVal value As String, ByVal QueryOption As String)
        ' A blank value or an unknown QueryOption returns with nothing added. Both outcomes look
        ' the same to the caller.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    ' "C" gives the same call as SetWhere_Status_Contains.
                    m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' An empty or Nothing QueryOption gives the same call as
                    ' SetWhere_Status_Equals.
                    m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" reaches this branch, and it passes _Equals with the trailing
                    ' True.
                    m_DataQuery.AddCriteria("Status", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    ''' <summary>
    ''' Nothing throws on .Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Status_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Status"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list is assigned as the in-values with no check on its entries. Blanks,
            ' duplicates and padded strings go through unchanged.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Status_IsNull()
        ' String.Empty fills the value slot with type "String". There is no caller input.
        m_DataQuery.AddCriteria("Status", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Status_IsNotNull()
        ' This is the negated partner of SetWhere_Status_IsNull.
        m_DataQuery.AddCriteria("Status", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Numeric Equals skips zero. value &lt;&gt; 0 is a late-bound comparison that converts the
    ''' string to a number, so "0", "0.00" and "-0" all add nothing. "5" adds Decimal 5.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_Equals(ByVal value As String)
        ' IsNumeric runs before <> 0, so non-numeric text is rejected before the conversion could
        ' throw.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' CType turns "12.50" into 12.5D. Parsing follows the current culture, so a decimal
            ' comma is accepted only where the culture uses one.
            m_DataQuery.AddCriteria("Dept_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike _Equals, zero and negatives are accepted. The string itself is passed with type
    ''' "Decimal", not a converted Decimal.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' Unlike the Equals setter, the text is not converted with CType. The raw string, as
            ' typed, is handed over together with the type name "Decimal", after IsNumeric has
            ' accepted it.
            m_DataQuery.AddCriteria("Dept_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    ''' <summary>
    ''' List entries stay strings. No IsNumeric check is made, unlike in _Equals.
    ''' </summary>
    Public Sub SetWhere_Dept_ID_IN_List(ByVal values As List(Of String))
        ' Entries aren't checked with IsNumeric here, so a list like {"10", "abc"} passes this
        ' test and is assigned unchanged.
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Dept_ID"
            incrit.op = GalriVik.DataqueryOps.InQuery
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Dept_ID_IsNull()
        ' Type "Decimal" is given with String.Empty in the value slot, because IsNull needs no
        ' value.
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Dept_ID_IsNotNull()
        ' This is the negated partner of SetWhere_Dept_ID_IsNull.
        m_DataQuery.AddCriteria("Dept_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    Public Sub SetWhere_Cat_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' No Trim is applied to the value passed, so a category name typed with trailing
            ' spaces is searched with them.
            m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Cat_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True. A whitespace-only input adds nothing.
            m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Cat_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True. The blank guard stops an empty prefix from being
            ' passed.
            m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Cat_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True and the value as typed.
            m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Cat_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_Cat_Name_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Empty or Nothing QueryOption takes the "E" case.
    ''' </summary>
    Public Sub SetWhere_Cat_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' Nothing is added when the value is blank or QueryOption matches none of the five codes.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' An empty or Nothing QueryOption gives the same call as
                    ' SetWhere_Cat_Name_TX_Equals.
                    m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" gets here, because String.Empty is taken by the "E" case above.
                    m_DataQuery.AddCriteria("Cat_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    ''' <summary>
    ''' Nothing throws on .Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Cat_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Cat_Name_TX"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The list is assigned as given, and entries are neither trimmed nor checked.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Cat_Name_TX_IsNull()
        ' There is no guard because IsNull takes no input.
        m_DataQuery.AddCriteria("Cat_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Cat_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Cat_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    Public Sub SetWhere_Dept_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The department name is passed untrimmed with type "String" once the guard finds a
            ' non-space character.
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Dept_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True, after the same blank guard.
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Dept_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True. An empty prefix can't reach AddCriteria.
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Dept_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True and the untrimmed value.
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Dept_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_Dept_Name_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Dept_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value returns before QueryOption is examined, so an invalid code in QueryOption
        ' goes unnoticed when the value is also blank.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' "E", "" and Nothing all pass _Equals without the fifth argument.
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("Dept_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    Public Sub SetWhere_Dept_Name_TX_IN_List(ByVal values As List(Of String))
        ' The list is tested for Nothing only through Count, which throws on Nothing. A non-empty
        ' list is assigned unchecked.
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Dept_Name_TX"
            incrit.op = GalriVik.DataqueryOps.InQuery
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Dept_Name_TX_IsNull()
        ' String.Empty fills the value slot with type "String".
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Dept_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Dept_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' UPC_TX is text, so "012345" and "12345" are different values here. No digit or length check
    ''' is made.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The code is passed as typed, so a scanned value with surrounding spaces or a
            ' different number of leading zeros won't equal a stored code that lacks them.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_UPC_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True lets a partial code such as the last few digits be
            ' passed. Blank input adds nothing.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_UPC_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True, with the prefix passed untrimmed.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_UPC_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True. The value isn't checked for digits, so letters are
            ' passed too.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_UPC_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This is the same as SetWhere_UPC_TX_Equals plus the trailing True.
            m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Empty or Nothing QueryOption takes the "E" case.
    ''' </summary>
    Public Sub SetWhere_UPC_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value or an unknown code adds nothing and raises no error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' Empty or Nothing QueryOption makes the same call as SetWhere_UPC_TX_Equals.
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("UPC_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    ''' <summary>
    ''' Entries are passed as given. UPCs with stripped leading zeros won't match stored ones.
    ''' </summary>
    Public Sub SetWhere_UPC_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "UPC_TX"
            incrit.op = GalriVik.DataqueryOps.InQuery
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_UPC_TX_IsNull()
        ' There is no guard because IsNull takes no input.
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_UPC_TX_IsNotNull()
        m_DataQuery.AddCriteria("UPC_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' A current inventory of zero can't be matched here, because input "0" adds no criterion.
    ''' _GreaterThan and _IN_List accept zero.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_NR_Equals(ByVal value As String)
        ' The guards run left to right. IsNumeric screens out text like "abc", then the late-bound
        ' comparison converts the string to Double and drops "0", "0.0" and "-0". For "7" both
        ' pass and the next line adds Decimal 7.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' The numeric guards above work through Double, whose range is far wider than
            ' Decimal's. A thirty-digit numeric string passes both tests, and this CType to
            ' Decimal then throws OverflowException.
            m_DataQuery.AddCriteria("Current_Inventory_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' "0" is accepted, so GreaterThan "0" is how positive stock is selected through this helper.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The raw string is passed with type "Decimal" and is not converted here. "-2" is
            ' accepted, since IsNumeric is the only numeric test.
            m_DataQuery.AddCriteria("Current_Inventory_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    Public Sub SetWhere_Current_Inventory_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Current_Inventory_NR"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries stay strings with no IsNumeric check, unlike the Equals setter, so "0" can
            ' be listed here even though Equals refuses it.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Current_Inventory_NR_IsNull()
        ' String.Empty fills the value slot with type "Decimal".
        m_DataQuery.AddCriteria("Current_Inventory_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Current_Inventory_NR_IsNotNull()
        ' This is the negated partner of SetWhere_Current_Inventory_NR_IsNull.
        m_DataQuery.AddCriteria("Current_Inventory_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Same parsing rules as SetWhere_Inventory_Count_DT_Equals. Unparseable text adds nothing.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' Any time part in the text survives CType and is passed in the Date. This path sets
            ' no TruncDate, unlike SetWhere_Current_Inventory_DT_DateTrunc.
            m_DataQuery.AddCriteria("Current_Inventory_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Current_Inventory_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The strings are forwarded untouched with TruncDateField True, and all checks happen in
        ' the three-argument overload.
        Call SetWhere_Current_Inventory_DT_Range(StartValue, EndValue, True)
    End Sub
    
    ''' <summary>
    ''' Same outcomes as the Inventory_Count_DT range. Start is required, End is optional, and an
    ''' unparseable End falls back to Equals on Start.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' Only StartValue is checked for Nothing and blank. A blank StartValue adds nothing even
        ' when EndValue holds a valid date.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(Nothing) returns False, so a Nothing EndValue takes the Else branch.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim incrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                incrit.colname = "Current_Inventory_DT"
                incrit.value = CType(StartValue, Date)
                ' Both strings have passed IsDate by this point, so neither conversion can throw.
                ' A start later than the end is stored as given.
                incrit.Endvalue = CType(EndValue, Date)
                incrit.op = GalriVik.DataqueryOps.Between
                incrit.TruncDate = TruncDateField
            Else
                ' With a valid start and an unparseable end, this builds an Equals criterion on
                ' the start alone. With an unparseable start, nothing is added.
                If IsDate(StartValue) Then
                    Dim incrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    incrit.colname = "Current_Inventory_DT"
                    incrit.value = CType(StartValue, Date)
                    incrit.op = GalriVik.DataqueryOps._Equals
                    incrit.TruncDate = TruncDateField
                    ' DataType is set on this fallback, while the Between branch above sets none.
                    incrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim incrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            incrit.colname = "Current_Inventory_DT"
            ' Any time in the text is kept in the stored Date. TruncDate is forced to True below,
            ' whatever the caller might want.
            incrit.value = CType(value, Date)
            incrit.op = GalriVik.DataqueryOps._Equals
            incrit.TruncDate = True
            incrit.DataType = "DateTime"
        End If
    End Sub
    
    ''' <summary>
    ''' A Nothing argument arrives as the default Date value and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Current_Inventory_DT_GreaterThan(ByVal value As Date)
        ' Date is a value type, so there is no guard. The value's time of day is passed along
        ' unchanged.
        m_DataQuery.AddCriteria("Current_Inventory_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    
    Public Sub SetWhere_Current_Inventory_DT_LessThan(ByVal value As Date)
        ' This is the upper-bound partner of GreaterThan. Using both gives two separate criteria,
        ' not the single Between criterion the Range setters build.
        m_DataQuery.AddCriteria("Current_Inventory_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    
    Public Sub SetWhere_Current_Inventory_DT_IsNull()
        ' String.Empty fills the value slot with type "DateTime". There is no caller input.
        m_DataQuery.AddCriteria("Current_Inventory_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Current_Inventory_DT_IsNotNull()
        ' This is the negated partner of SetWhere_Current_Inventory_DT_IsNull.
        m_DataQuery.AddCriteria("Current_Inventory_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' ID 0 is skipped, so an Equals filter on ID 0 can't be built. Any non-zero numeric text is
    ''' converted to Decimal.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_Equals(ByVal value As String)
        ' The same four-step guard as the other numeric Equals setters. "abc" fails IsNumeric, "0"
        ' fails the late-bound comparison, and "15" passes.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' CType turns "15" into Decimal 15. A numeric string beyond Decimal's range passes the
            ' Double-based guards but throws OverflowException here.
            m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' The string is passed unconverted with type "Decimal". Zero is allowed.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_Dtl_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The string is passed unconverted after IsNumeric. Zero and negative values are
            ' accepted, unlike the Equals setter.
            m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    Public Sub SetWhere_Inventory_Count_Dtl_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Inventory_Count_Dtl_ID"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list is assigned with no check that its entries are numeric.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Inventory_Count_Dtl_ID_IsNull()
        ' String.Empty fills the value slot with type "Decimal".
        m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Inventory_Count_Dtl_ID_IsNotNull()
        ' This is the negated partner of SetWhere_Inventory_Count_Dtl_ID_IsNull.
        m_DataQuery.AddCriteria("Inventory_Count_Dtl_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' ID 0 is skipped, the same rule as the other numeric Equals setters.
    ''' </summary>
    Public Sub SetWhere_Inventory_Count_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' "42" becomes Decimal 42. Values that IsNumeric accepts but Decimal can't hold throw
            ' OverflowException here.
            m_DataQuery.AddCriteria("Inventory_Count_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Inventory_Count_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The string is passed as typed with type "Decimal", and "0" is accepted here.
            m_DataQuery.AddCriteria("Inventory_Count_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    Public Sub SetWhere_Inventory_Count_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Inventory_Count_ID"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries go through as strings, and no numeric check is made on them.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Inventory_Count_ID_IsNull()
        ' There is no guard because IsNull takes no input.
        m_DataQuery.AddCriteria("Inventory_Count_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Inventory_Count_ID_IsNotNull()
        ' This is the negated partner of SetWhere_Inventory_Count_ID_IsNull.
        m_DataQuery.AddCriteria("Inventory_Count_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' A quantity of zero can't be matched here, because "0" adds nothing. Negative quantities such
    ''' as "-3" do pass and become Decimal -3.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' "2.5" becomes Decimal 2.5 and "-3" becomes Decimal -3. Only values that compare
            ' equal to zero are skipped by the guard.
            m_DataQuery.AddCriteria("Qty_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' Zero is accepted here, unlike in _Equals.
    ''' </summary>
    Public Sub SetWhere_Qty_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The string is passed unconverted with type "Decimal". For positive quantities, "0"
            ' is the value to pass.
            m_DataQuery.AddCriteria("Qty_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    Public Sub SetWhere_Qty_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Qty_NR"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list is assigned as given, and "0" is allowed here even though Equals
            ' skips it.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Qty_NR_IsNull()
        ' String.Empty fills the value slot with type "Decimal".
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Qty_NR_IsNotNull()
        ' This is the negated partner of SetWhere_Qty_NR_IsNull.
        m_DataQuery.AddCriteria("Qty_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' A cost of 0 can't be matched by Equals. "0.00" is also skipped because it compares equal to
    ''' 0.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' "19.99" becomes Decimal 19.99. CType parses with the current culture, the same as
            ' the IsNumeric test before it.
            m_DataQuery.AddCriteria("Cost_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' The string is passed unconverted. Zero and negatives are accepted.
    ''' </summary>
    Public Sub SetWhere_Cost_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The string is passed as typed with type "Decimal", after IsNumeric has accepted it.
            m_DataQuery.AddCriteria("Cost_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    Public Sub SetWhere_Cost_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Cost_NR"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are passed as strings and not checked as numbers.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Cost_NR_IsNull()
        ' There is no guard because IsNull takes no input.
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Cost_NR_IsNotNull()
        ' This is the negated partner of SetWhere_Cost_NR_IsNull.
        m_DataQuery.AddCriteria("Cost_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Same parsing rules as the other string date setters. IsDate guards CType.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            ' The Date from CType keeps any time part that was in the text, and this path sets no
            ' TruncDate flag.
            m_DataQuery.AddCriteria("Creat_DT", CType(value, Date), "DateTime", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String)
        ' The strings are forwarded untouched with TruncDateField True. The three-argument
        ' overload does all the checking.
        Call SetWhere_Creat_DT_Range(StartValue, EndValue, True)
    End Sub
    
    ''' <summary>
    ''' Same outcomes as the Inventory_Count_DT range. A blank StartValue adds nothing even when
    ''' EndValue is a valid date.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_Range(ByVal StartValue As String, ByVal EndValue As String, ByVal TruncDateField As Boolean)
        ' There is no check on EndValue here. A blank or Nothing end is handled by the IsDate test
        ' below and leads to the single-date fallback.
        If StartValue IsNot Nothing AndAlso Not String.IsNullOrEmpty(StartValue.Trim()) Then
            ' IsDate(Nothing) returns False, so the Between branch needs both values.
            If IsDate(StartValue) AndAlso IsDate(EndValue) Then
                Dim incrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                incrit.colname = "Creat_DT"
                incrit.value = CType(StartValue, Date)
                ' Both strings have passed IsDate, so neither conversion throws. The order of
                ' start and end is kept as given.
                incrit.Endvalue = CType(EndValue, Date)
                incrit.op = GalriVik.DataqueryOps.Between
                incrit.TruncDate = TruncDateField
            Else
                ' This branch is reached with a valid start and an unusable end, which gives
                ' Equals on the start, or with an invalid start, which adds nothing.
                If IsDate(StartValue) Then
                    Dim incrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
                    incrit.colname = "Creat_DT"
                    incrit.value = CType(StartValue, Date)
                    incrit.op = GalriVik.DataqueryOps._Equals
                    incrit.TruncDate = TruncDateField
                    ' DataType is set explicitly on this fallback. The Between branch above leaves
                    ' it unset.
                    incrit.DataType = "DateTime"
                End If
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' TruncDate is always True here.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_DateTrunc(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsDate(value) Then
            Dim incrit As GalriVik.DataQueryCriteria = m_DataQuery.NewQueryCriteria
            incrit.colname = "Creat_DT"
            ' Any time of day in the text is kept in the stored Date, and the TruncDate flag below
            ' is fixed at True.
            incrit.value = CType(value, Date)
            incrit.op = GalriVik.DataqueryOps._Equals
            incrit.TruncDate = True
            incrit.DataType = "DateTime"
        End If
    End Sub
    
    ''' <summary>
    ''' A Nothing argument arrives as the default Date value and still adds a criterion.
    ''' </summary>
    Public Sub SetWhere_Creat_DT_GreaterThan(ByVal value As Date)
        ' There is no guard. A caller that passes Nothing gets the default Date value, and a
        ' criterion is still made.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.GreaterThan)
    End Sub
    
    Public Sub SetWhere_Creat_DT_LessThan(ByVal value As Date)
        ' This is the upper-bound partner of GreaterThan. The pair gives two criteria rather than
        ' one Between criterion.
        m_DataQuery.AddCriteria("Creat_DT", value, "DateTime", GalriVik.DataqueryOps.LessThan)
    End Sub
    
    Public Sub SetWhere_Creat_DT_IsNull()
        ' String.Empty fills the value slot with type "DateTime".
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Creat_DT_IsNotNull()
        ' This is the negated partner of SetWhere_Creat_DT_IsNull.
        m_DataQuery.AddCriteria("Creat_DT", String.Empty, "DateTime", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Creat_BY is matched as text with the untrimmed input.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' No case or whitespace handling happens here, and the text is passed exactly as
            ' given.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Creat_BY_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True. A whitespace-only input is rejected by the guard.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Creat_BY_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True, with the prefix as typed.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Creat_BY_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True, with the value untrimmed.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Creat_BY_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_Creat_BY_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Empty or Nothing QueryOption takes the "E" case.
    ''' </summary>
    Public Sub SetWhere_Creat_BY(ByVal value As String, ByVal QueryOption As String)
        ' A blank value or an unknown code adds nothing, and neither raises an error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' "E", "" and Nothing all produce this call, identical to
                    ' SetWhere_Creat_BY_Equals.
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("Creat_BY", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    ''' <summary>
    ''' Nothing throws on .Count. An empty list adds nothing.
    ''' </summary>
    Public Sub SetWhere_Creat_BY_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Creat_BY"
            incrit.op = GalriVik.DataqueryOps.InQuery
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Creat_BY_IsNull()
        ' String.Empty fills the value slot with type "String".
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Creat_BY_IsNotNull()
        ' This is the negated partner of SetWhere_Creat_BY_IsNull.
        m_DataQuery.AddCriteria("Creat_BY", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Activ_YN is text. Any non-blank value is accepted, not just a fixed pair of flags.
    ''' </summary>
    Public Sub SetWhere_Activ_YN_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The value is passed untrimmed, so "Y " and "Y" are different filters here.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Activ_YN_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True on the flag column. Blank input adds nothing.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Activ_YN_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Activ_YN_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Activ_YN_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_Activ_YN_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Activ_YN(ByVal value As String, ByVal QueryOption As String)
        ' A blank value or an unrecognised QueryOption returns with nothing added.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' An empty or Nothing QueryOption gives the plain Equals call.
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("Activ_YN", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    Public Sub SetWhere_Activ_YN_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Activ_YN"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The list is assigned unchecked, so any mix of flag strings, blanks or duplicates is
            ' passed.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Activ_YN_IsNull()
        ' There is no guard because IsNull takes no input.
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Activ_YN_IsNotNull()
        m_DataQuery.AddCriteria("Activ_YN", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    Public Sub SetWhere_Style_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The style text is passed untrimmed once the guard finds a non-space character.
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Style_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True, after the blank guard.
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Style_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True.
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Style_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True.
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Style_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_Style_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Empty or Nothing QueryOption takes the "E" case.
    ''' </summary>
    Public Sub SetWhere_Style_TX(ByVal value As String, ByVal QueryOption As String)
        ' Nothing is added if the value is blank or QueryOption is not one of the five codes.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' "E", "" and Nothing all give the plain Equals call.
                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("Style_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    Public Sub SetWhere_Style_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Style_TX"
            incrit.op = GalriVik.DataqueryOps.InQuery
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Style_TX_IsNull()
        ' String.Empty fills the value slot with type "String".
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Style_TX_IsNotNull()
        m_DataQuery.AddCriteria("Style_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    Public Sub SetWhere_Size_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Size is text, so "10" and "10.0" are different values here. No numeric check is
            ' made.
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Size_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True. A blank size adds nothing.
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Size_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True.
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Size_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True.
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Size_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_Size_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Only "ENC" reaches the last branch.
    ''' </summary>
    Public Sub SetWhere_Size_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value or an unknown code returns with nothing added.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' "E", "" and Nothing give the plain Equals call.
                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    m_DataQuery.AddCriteria("Size_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    Public Sub SetWhere_Size_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Size_TX"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The list is assigned as given, with no trimming or checks.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Size_TX_IsNull()
        ' There is no guard because IsNull takes no input.
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Size_TX_IsNotNull()
        m_DataQuery.AddCriteria("Size_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Item ID 0 is skipped. Non-zero numeric text becomes a Decimal.
    ''' </summary>
    Public Sub SetWhere_Item_ID_Equals(ByVal value As String)
        ' "abc" fails IsNumeric and "0" fails the late-bound comparison, so only non-zero numbers
        ' reach the conversion.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' A numeric string too large for Decimal passes the Double-based guards and throws
            ' OverflowException in this CType.
            m_DataQuery.AddCriteria("Item_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Item_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The raw string is passed with type "Decimal", and zero and negatives are accepted.
            m_DataQuery.AddCriteria("Item_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    Public Sub SetWhere_Item_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Item_ID"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not checked as numbers and stay strings.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Item_ID_IsNull()
        ' String.Empty fills the value slot with type "Decimal".
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Item_ID_IsNotNull()
        m_DataQuery.AddCriteria("Item_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Mfg ID 0 is skipped, the same as the other numeric Equals setters.
    ''' </summary>
    Public Sub SetWhere_Mfg_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' "8" becomes Decimal 8. CType parses with the current culture.
            m_DataQuery.AddCriteria("Mfg_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Mfg_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The string is passed unconverted with type "Decimal" after IsNumeric.
            m_DataQuery.AddCriteria("Mfg_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    Public Sub SetWhere_Mfg_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Mfg_ID"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list is assigned unchecked.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Mfg_ID_IsNull()
        ' There is no guard because IsNull takes no input.
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Mfg_ID_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Ref_Unit_CD is numeric ("Decimal") even though Ref_Item_CD and Ref_Count_Sts_CD are text.
    ''' Code "0" can't be matched through Equals.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_Equals(ByVal value As String)
        ' The guard is the same as in the other numeric Equals setters, so text codes such as "EA"
        ' are rejected here because this column is handled as numeric.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' "3" becomes Decimal 3. Values beyond Decimal's range pass the guards and throw
            ' OverflowException at this conversion.
            m_DataQuery.AddCriteria("Ref_Unit_CD", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' The string is passed unconverted with type "Decimal".
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The text is not converted with CType here, unlike the Equals setter, so the typed
            ' string goes through with the type name "Decimal".
            m_DataQuery.AddCriteria("Ref_Unit_CD", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    ''' <summary>
    ''' Entries stay strings even though the column is handled as Decimal elsewhere.
    ''' </summary>
    Public Sub SetWhere_Ref_Unit_CD_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Ref_Unit_CD"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The list is assigned with no numeric check, so text codes pass here even though
            ' Equals would reject them.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Unit_CD_IsNull()
        ' String.Empty fills the value slot with type "Decimal".
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Ref_Unit_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Unit_CD", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Ref_Item_CD is text, unlike the numeric Ref_Unit_CD.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This is a text comparison with the value untrimmed, so "A01" and "A1" are different
            ' codes.
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Item_CD_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True. A blank code adds nothing.
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Item_CD_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True.
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Item_CD_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True.
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Item_CD_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_Ref_Item_CD_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Empty or Nothing QueryOption takes the "E" case.
    ''' </summary>
    Public Sub SetWhere_Ref_Item_CD(ByVal value As String, ByVal QueryOption As String)
        ' A blank value or an unknown code returns with nothing added.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' "E", "" and Nothing give the plain Equals call.
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("Ref_Item_CD", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Item_CD_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Ref_Item_CD"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The list is assigned as given, with no checks on its entries.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Ref_Item_CD_IsNull()
        ' There is no guard because IsNull takes no input.
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Ref_Item_CD_IsNotNull()
        m_DataQuery.AddCriteria("Ref_Item_CD", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    Public Sub SetWhere_Item_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The item name is passed untrimmed once the guard finds a non-space character.
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Item_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True. An empty search text adds nothing.
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Item_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True.
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Item_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True.
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Item_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_Item_Name_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Unknown codes add nothing.
    ''' </summary>
    Public Sub SetWhere_Item_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value or an unrecognised QueryOption adds nothing and raises no error.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' "E", "" and Nothing give the plain Equals call.
                    m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("Item_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    Public Sub SetWhere_Item_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Item_Name_TX"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list is assigned unchecked.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Item_Name_TX_IsNull()
        ' String.Empty fills the value slot with type "String".
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Item_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Item_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' Category ID 0 is skipped. IsNumeric runs before the late-bound &lt;&gt; 0 comparison, so
    ''' text never reaches the conversion.
    ''' </summary>
    Public Sub SetWhere_Category_ID_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' "12" becomes Decimal 12. A numeric string too large for Decimal passes the guards
            ' and throws OverflowException here.
            m_DataQuery.AddCriteria("Category_ID", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Category_ID_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The raw string is passed with type "Decimal", and zero is accepted.
            m_DataQuery.AddCriteria("Category_ID", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    Public Sub SetWhere_Category_ID_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Category_ID"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' Entries are not checked as numbers.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Category_ID_IsNull()
        ' There is no guard because IsNull takes no input.
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Category_ID_IsNotNull()
        m_DataQuery.AddCriteria("Category_ID", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    Public Sub SetWhere_Mfg_Name_TX_Equals(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' The manufacturer name is passed untrimmed once the guard finds a non-space
            ' character.
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    Public Sub SetWhere_Mfg_Name_TX_Contains(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' Contains with the trailing True. Blank input adds nothing.
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
        End If
    End Sub
    
    Public Sub SetWhere_Mfg_Name_TX_StartsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' StartsWith with the trailing True.
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Mfg_Name_TX_EndsWith(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' EndsWith with the trailing True.
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
        End If
    End Sub
    
    Public Sub SetWhere_Mfg_Name_TX_EqualsNoCase(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            ' This differs from SetWhere_Mfg_Name_TX_Equals only by the trailing True.
            m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
        End If
    End Sub
    
    ''' <summary>
    ''' Same dispatch rules as SetWhere_Name_TX. Empty or Nothing QueryOption takes the "E" case.
    ''' </summary>
    Public Sub SetWhere_Mfg_Name_TX(ByVal value As String, ByVal QueryOption As String)
        ' A blank value or an unknown code returns with nothing added.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) Then
            Select Case QueryOption
                
                Case "C"
                    m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.Contains, True)
                
                Case "E", String.Empty
                    ' "E", "" and Nothing give the plain Equals call.
                    m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals)
                
                Case "SW"
                    m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.StartsWith, True)
                
                Case "EW"
                    m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps.EndsWith, True)
                
                Case "ENC", String.Empty
                    ' Only "ENC" reaches this branch.
                    m_DataQuery.AddCriteria("Mfg_Name_TX", value, "String", GalriVik.DataqueryOps._Equals, True)
            End Select
        End If
    End Sub
    
    Public Sub SetWhere_Mfg_Name_TX_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Mfg_Name_TX"
            incrit.op = GalriVik.DataqueryOps.InQuery
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Mfg_Name_TX_IsNull()
        ' String.Empty fills the value slot with type "String".
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Mfg_Name_TX_IsNotNull()
        m_DataQuery.AddCriteria("Mfg_Name_TX", String.Empty, "String", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
    ''' <summary>
    ''' An amount of 0 can't be matched by Equals, and "0.00" is skipped too. "-4.25" passes and
    ''' becomes Decimal -4.25.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_Equals(ByVal value As String)
        ' The guards run left to right. IsNumeric rejects "abc", then the comparison, with the
        ' string converted to Double, rejects every form of zero. "-4.25" passes both.
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) AndAlso (value <> 0) Then
            ' CType parses with the current culture. A value IsNumeric accepts but Decimal can't
            ' hold throws OverflowException at this conversion.
            m_DataQuery.AddCriteria("Amnt_NR", CType(value, Decimal), "Decimal", GalriVik.DataqueryOps._Equals)
        End If
    End Sub
    
    ''' <summary>
    ''' Zero and negatives are accepted, and the string is passed unconverted.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_GreaterThan(ByVal value As String)
        If value IsNot Nothing AndAlso Not String.IsNullOrEmpty(value.Trim()) AndAlso IsNumeric(value) Then
            ' The string is handed over unconverted, so "10.50" is passed as that text with type
            ' "Decimal".
            m_DataQuery.AddCriteria("Amnt_NR", value, "Decimal", GalriVik.DataqueryOps.GreaterThan)
        End If
    End Sub
    
    ''' <summary>
    ''' Nothing throws on .Count. An empty list adds nothing. Entries are not checked as numbers.
    ''' </summary>
    Public Sub SetWhere_Amnt_NR_IN_List(ByVal values As List(Of String))
        If (values.Count > 0) Then
            Dim incrit As GalriVik.DataQueryCriteria = MyBase.DataQuery.NewQueryCriteria
            incrit.colname = "Amnt_NR"
            incrit.op = GalriVik.DataqueryOps.InQuery
            ' The caller's list is assigned unchecked, and "0" is allowed here even though Equals
            ' skips it.
            incrit.StaticInValues = values
        End If
    End Sub
    
    Public Sub SetWhere_Amnt_NR_IsNull()
        ' String.Empty fills the value slot with type "Decimal". There is no caller input.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNull)
    End Sub
    
    Public Sub SetWhere_Amnt_NR_IsNotNull()
        ' This is the negated partner of SetWhere_Amnt_NR_IsNull, with the same arguments apart
        ' from the operator.
        m_DataQuery.AddCriteria("Amnt_NR", String.Empty, "Decimal", GalriVik.DataqueryOps.IsNotNull)
    End Sub
    
End Class
