' Holds one row of a sales summary as an editable business object: extended price, department,
' category and subcategory, store, sale date, register, customer and discount amount. Each column
' lives in three fields: the current value, a snapshot taken by BeginEdit for CancelEdit to
' restore, and an accepted baseline copied by AcceptChanges and exposed through the Original
' properties. LoadDataFromDto fills the current values through the property setters between
' StartDataLoad and EndDataLoad, and by default accepts them as the baseline. GetDto builds a
' fresh dto from the current values plus the inserted or changed flag. Setters raise a change
' notification only when the stored value really changes, and CancelEdit drops a new object from
' its parent collection.
Imports PosCommon

''' <summary>
''' PkId returns Nothing, so the only per-row identifier this class keeps is DtoGUID.
''' </summary>
Public Class V_Sales_Summary_With_Margin_Disc
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Identifier copied to and from the dto. GetClone gives each copy a fresh one, so a clone
    ''' never shares it with its source row.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Last dto seen by this object. LoadDataFromDto stores the dto passed in, and each GetDto call
    ''' replaces it with a newly built instance.
    ''' </summary>
    Private m_Dto As dtoV_Sales_Summary_With_Margin_Disc
    ''' <summary>
    ''' Current column values. The property setters and the full constructor write these, and GetDto
    ''' reads them through the getters.
    ''' </summary>
    Private m_ExtPrice As Nullable(Of Decimal)
    Private m_Dept_ID As Nullable(Of Decimal)
    Private m_Category_ID As Nullable(Of Decimal)
    Private m_Sub_Category_ID As Nullable(Of Decimal)
    Private m_Dept As String
    Private m_Category As String
    Private m_SubCategory As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Sale_DT As Nullable(Of Date)
    Private m_StoreName As String
    Private m_Exclude_From_Report_YN As String
    Private m_Reg_Num_NR As Nullable(Of Decimal)
    Private m_Cust_ID As Nullable(Of Decimal)
    Private m_Discount_Amnt_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Edit snapshot, written by BeginEdit only when no edit is open and read back by CancelEdit.
    ''' Outside an edit these hold whatever the last snapshot captured.
    ''' </summary>
    Private m_OldExtPrice As Nullable(Of Decimal)
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldCategory_ID As Nullable(Of Decimal)
    Private m_OldSub_Category_ID As Nullable(Of Decimal)
    Private m_OldDept As String
    Private m_OldCategory As String
    Private m_OldSubCategory As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldSale_DT As Nullable(Of Date)
    Private m_OldStoreName As String
    Private m_OldExclude_From_Report_YN As String
    Private m_OldReg_Num_NR As Nullable(Of Decimal)
    Private m_OldCust_ID As Nullable(Of Decimal)
    Private m_OldDiscount_Amnt_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Accepted baseline, written in this class only by AcceptChanges and returned unchanged by the
    ''' Original properties.
    ''' </summary>
    Private m_OrgExtPrice As Nullable(Of Decimal)
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Private m_OrgCategory_ID As Nullable(Of Decimal)
    Private m_OrgSub_Category_ID As Nullable(Of Decimal)
    Private m_OrgDept As String
    Private m_OrgCategory As String
    Private m_OrgSubCategory As String
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgSale_DT As Nullable(Of Date)
    Private m_OrgStoreName As String
    Private m_OrgExclude_From_Report_YN As String
    Private m_OrgReg_Num_NR As Nullable(Of Decimal)
    Private m_OrgCust_ID As Nullable(Of Decimal)
    Private m_OrgDiscount_Amnt_NR As Nullable(Of Decimal)

    ''' <summary>
    ''' Owning collection, which may be Nothing. CancelEdit removes a new object from it, and skips
    ''' that step when it is Nothing.
    ''' </summary>
    Friend m_ParentList As V_Sales_Summary_With_Margin_DiscCollection

    ''' <summary>
    ''' Blank row: the base constructor runs first, then LoadNew. Values are filled in later through
    ''' the setters or LoadDataFromDto.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()

    End Sub
    ''' <summary>
    ''' Writes the fields directly rather than through the setters, so no change notification is
    ''' raised and LoadNew is not called. The Old and Original fields are left as they were until
    ''' BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nExtPrice As Nullable(Of Decimal), ByVal nDept_ID As Nullable(Of Decimal), ByVal nCategory_ID As Nullable(Of Decimal), ByVal nSub_Category_ID As Nullable(Of Decimal), ByVal nDept As String, ByVal nCategory As String, ByVal nSubCategory As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nSale_DT As Nullable(Of Date), ByVal nStoreName As String, ByVal nExclude_From_Report_YN As String, ByVal nReg_Num_NR As Nullable(Of Decimal), ByVal nCust_ID As Nullable(Of Decimal), ByVal nDiscount_Amnt_NR As Nullable(Of Decimal))
        MyBase.New()
        m_ExtPrice = nExtPrice
        m_Dept_ID = nDept_ID
        m_Category_ID = nCategory_ID
        m_Sub_Category_ID = nSub_Category_ID
        m_Dept = nDept
        m_Category = nCategory
        m_SubCategory = nSubCategory
        m_Store_ID = nStore_ID
        m_Sale_DT = nSale_DT
        m_StoreName = nStoreName
        m_Exclude_From_Report_YN = nExclude_From_Report_YN
        m_Reg_Num_NR = nReg_Num_NR
        m_Cust_ID = nCust_ID
        m_Discount_Amnt_NR = nDiscount_Amnt_NR
    End Sub

    Public Property ParentList As V_Sales_Summary_With_Margin_DiscCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_Sales_Summary_With_Margin_DiscCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline. For example, ExtPrice 12.50 edited to 15.00 and
    ''' then accepted makes OriginalExtPrice 15.00. The fields are copied before the base call, so
    ''' they are already in place when it runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgExtPrice = m_ExtPrice
        m_OrgDept_ID = m_Dept_ID
        m_OrgCategory_ID = m_Category_ID
        m_OrgSub_Category_ID = m_Sub_Category_ID
        m_OrgDept = m_Dept
        m_OrgCategory = m_Category
        m_OrgSubCategory = m_SubCategory
        m_OrgStore_ID = m_Store_ID
        m_OrgSale_DT = m_Sale_DT
        m_OrgStoreName = m_StoreName
        m_OrgExclude_From_Report_YN = m_Exclude_From_Report_YN
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgCust_ID = m_Cust_ID
        m_OrgDiscount_Amnt_NR = m_Discount_Amnt_NR
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshots only when no edit is open. A second BeginEdit inside the same edit keeps the first
    ''' snapshot, so CancelEdit returns to the values from before the first call.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If (Not m_Editing) Then
            m_OldExtPrice = m_ExtPrice
            m_OldDept_ID = m_Dept_ID
            m_OldCategory_ID = m_Category_ID
            m_OldSub_Category_ID = m_Sub_Category_ID
            m_OldDept = m_Dept
            m_OldCategory = m_Category
            m_OldSubCategory = m_SubCategory
            m_OldStore_ID = m_Store_ID
            m_OldSale_DT = m_Sale_DT
            m_OldStoreName = m_StoreName
            m_OldExclude_From_Report_YN = m_Exclude_From_Report_YN
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldCust_ID = m_Cust_ID
            m_OldDiscount_Amnt_NR = m_Discount_Amnt_NR
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only if an edit is open. Calling it with no edit open leaves the
    ''' values as they are.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing) Then
            m_ExtPrice = m_OldExtPrice
            m_Dept_ID = m_OldDept_ID
            m_Category_ID = m_OldCategory_ID
            m_Sub_Category_ID = m_OldSub_Category_ID
            m_Dept = m_OldDept
            m_Category = m_OldCategory
            m_SubCategory = m_OldSubCategory
            m_Store_ID = m_OldStore_ID
            m_Sale_DT = m_OldSale_DT
            m_StoreName = m_OldStoreName
            m_Exclude_From_Report_YN = m_OldExclude_From_Report_YN
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_Cust_ID = m_OldCust_ID
            m_Discount_Amnt_NR = m_OldDiscount_Amnt_NR
        End If
        ' This check does not depend on m_Editing. A new object with a parent is removed from that
        ' list on any CancelEdit call, after its values were restored.
        If (m_NewObject And (Not m_ParentList Is Nothing)) Then
            m_ParentList.Remove(Me)
        End If
        ' Closes the edit, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property ExtPrice() As Nullable(Of Decimal)
        Get
            ' Returns Nothing, or a new Nullable wrapping the same value, which gives the same
            ' result as returning the field itself.
            If (m_ExtPrice.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_ExtPrice.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' The three branches cover a value gained, a value lost and a value changed. When both
            ' are Nothing, no branch matches, nothing is stored and no notification is raised.
            ' Equality uses Decimal comparison, so setting 1.50 over a stored 1.5 counts as
            ' unchanged and the field keeps 1.5.
            If (Value.HasValue And m_ExtPrice.HasValue = False) Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")

            ElseIf (m_ExtPrice.HasValue And Value.HasValue = False) Then
                m_ExtPrice = Value
                NotifyPropertyChanged("ExtPrice")

            ElseIf (Value.HasValue And m_ExtPrice.HasValue) Then
                If (Not (Value.Equals(m_ExtPrice))) Then
                    m_ExtPrice = Value
                    NotifyPropertyChanged("ExtPrice")
                End If
            End If
        End Set
    End Property

    Public Property Dept_ID() As Nullable(Of Decimal)
        Get
            If (m_Dept_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' Same rule as ExtPrice. Setting 3 over 3 stays silent, while 3 to 4 or 3 to Nothing
            ' stores the value and raises "Dept_ID".
            If (Value.HasValue And m_Dept_ID.HasValue = False) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")

            ElseIf (m_Dept_ID.HasValue And Value.HasValue = False) Then
                m_Dept_ID = Value
                NotifyPropertyChanged("Dept_ID")

            ElseIf (Value.HasValue And m_Dept_ID.HasValue) Then
                If (Not (Value.Equals(m_Dept_ID))) Then
                    m_Dept_ID = Value
                    NotifyPropertyChanged("Dept_ID")
                End If
            End If
        End Set
    End Property

    Public Property Category_ID() As Nullable(Of Decimal)
        Get
            If (m_Category_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' Notification fires only on a real change. Nothing to Nothing and equal decimals such
            ' as 7 and 7.0 leave the field and listeners untouched.
            If (Value.HasValue And m_Category_ID.HasValue = False) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")

            ElseIf (m_Category_ID.HasValue And Value.HasValue = False) Then
                m_Category_ID = Value
                NotifyPropertyChanged("Category_ID")

            ElseIf (Value.HasValue And m_Category_ID.HasValue) Then
                If (Not (Value.Equals(m_Category_ID))) Then
                    m_Category_ID = Value
                    NotifyPropertyChanged("Category_ID")
                End If
            End If
        End Set
    End Property

    Public Property Sub_Category_ID() As Nullable(Of Decimal)
        Get
            If (m_Sub_Category_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Sub_Category_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' Follows the same gained, lost or changed branches as the other numeric columns,
            ' raising "Sub_Category_ID" only when one matches.
            If (Value.HasValue And m_Sub_Category_ID.HasValue = False) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")

            ElseIf (m_Sub_Category_ID.HasValue And Value.HasValue = False) Then
                m_Sub_Category_ID = Value
                NotifyPropertyChanged("Sub_Category_ID")

            ElseIf (Value.HasValue And m_Sub_Category_ID.HasValue) Then
                If (Not (Value.Equals(m_Sub_Category_ID))) Then
                    m_Sub_Category_ID = Value
                    NotifyPropertyChanged("Sub_Category_ID")
                End If
            End If
        End Set
    End Property

    Public Property Dept() As String
        Get
            Return m_Dept
        End Get
        Set(Value As String)
            ' Strings treat Nothing and empty alike. Going from Nothing to "" or from "" to
            ' Nothing matches no branch, so the field keeps its old form and nothing is raised.
            ' Equals is ordinal and case-sensitive, so "Bakery" to "BAKERY" counts as a change.
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Dept)) Then
                m_Dept = Value
                NotifyPropertyChanged("Dept")

            ElseIf ((Not String.IsNullOrEmpty(m_Dept)) And String.IsNullOrEmpty(Value)) Then
                m_Dept = Value
                NotifyPropertyChanged("Dept")

            ElseIf ((Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(m_Dept))) Then
                If (Not (Value.Equals(m_Dept))) Then
                    m_Dept = Value
                    NotifyPropertyChanged("Dept")
                End If
            End If
        End Set
    End Property

    Public Property Category() As String
        Get
            Return m_Category
        End Get
        Set(Value As String)
            ' Same Nothing-or-empty and case-sensitive rule as Dept, with "Category" as the
            ' notified name.
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Category)) Then
                m_Category = Value
                NotifyPropertyChanged("Category")

            ElseIf ((Not String.IsNullOrEmpty(m_Category)) And String.IsNullOrEmpty(Value)) Then
                m_Category = Value
                NotifyPropertyChanged("Category")

            ElseIf ((Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(m_Category))) Then
                If (Not (Value.Equals(m_Category))) Then
                    m_Category = Value
                    NotifyPropertyChanged("Category")
                End If
            End If
        End Set
    End Property

    Public Property SubCategory() As String
        Get
            Return m_SubCategory
        End Get
        Set(Value As String)
            ' Same string rule as Dept. For example, a stored "" is not replaced by Nothing, and
            ' trailing spaces make two values differ.
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_SubCategory)) Then
                m_SubCategory = Value
                NotifyPropertyChanged("SubCategory")

            ElseIf ((Not String.IsNullOrEmpty(m_SubCategory)) And String.IsNullOrEmpty(Value)) Then
                m_SubCategory = Value
                NotifyPropertyChanged("SubCategory")

            ElseIf ((Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(m_SubCategory))) Then
                If (Not (Value.Equals(m_SubCategory))) Then
                    m_SubCategory = Value
                    NotifyPropertyChanged("SubCategory")
                End If
            End If
        End Set
    End Property

    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            If (m_Store_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' Store_ID uses the numeric gained, lost or changed rule, so reassigning the same
            ' store number raises nothing.
            If (Value.HasValue And m_Store_ID.HasValue = False) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")

            ElseIf (m_Store_ID.HasValue And Value.HasValue = False) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")

            ElseIf (Value.HasValue And m_Store_ID.HasValue) Then
                If (Not (Value.Equals(m_Store_ID))) Then
                    m_Store_ID = Value
                    NotifyPropertyChanged("Store_ID")
                End If
            End If
        End Set
    End Property

    Public Property Sale_DT() As Nullable(Of Date)
        Get
            If (m_Sale_DT.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Date)(m_Sale_DT.Value)
            End If
        End Get
        Set(Value As Nullable(Of Date))
            ' Date equality compares ticks and ignores DateTimeKind. A different time on the same
            ' day counts as a change, while the same instant marked Local or Utc does not.
            If (Value.HasValue And m_Sale_DT.HasValue = False) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")

            ElseIf (m_Sale_DT.HasValue And Value.HasValue = False) Then
                m_Sale_DT = Value
                NotifyPropertyChanged("Sale_DT")

            ElseIf (Value.HasValue And m_Sale_DT.HasValue) Then
                If (Not (Value.Equals(m_Sale_DT))) Then
                    m_Sale_DT = Value
                    NotifyPropertyChanged("Sale_DT")
                End If
            End If
        End Set
    End Property

    Public Property StoreName() As String
        Get
            Return m_StoreName
        End Get
        Set(Value As String)
            ' Same string rule as Dept, with "StoreName" as the notified name.
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_StoreName)) Then
                m_StoreName = Value
                NotifyPropertyChanged("StoreName")

            ElseIf ((Not String.IsNullOrEmpty(m_StoreName)) And String.IsNullOrEmpty(Value)) Then
                m_StoreName = Value
                NotifyPropertyChanged("StoreName")

            ElseIf ((Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(m_StoreName))) Then
                If (Not (Value.Equals(m_StoreName))) Then
                    m_StoreName = Value
                    NotifyPropertyChanged("StoreName")
                End If
            End If
        End Set
    End Property

    Public Property Exclude_From_Report_YN() As String
        Get
            Return m_Exclude_From_Report_YN
        End Get
        Set(Value As String)
            ' The text is stored as given. The setter does not check or normalise it, and only the
            ' Nothing-or-empty and case-sensitive comparison used by Dept applies.
            If ((Not String.IsNullOrEmpty(Value)) And String.IsNullOrEmpty(m_Exclude_From_Report_YN)) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")

            ElseIf ((Not String.IsNullOrEmpty(m_Exclude_From_Report_YN)) And String.IsNullOrEmpty(Value)) Then
                m_Exclude_From_Report_YN = Value
                NotifyPropertyChanged("Exclude_From_Report_YN")

            ElseIf ((Not String.IsNullOrEmpty(Value)) And (Not String.IsNullOrEmpty(m_Exclude_From_Report_YN))) Then
                If (Not (Value.Equals(m_Exclude_From_Report_YN))) Then
                    m_Exclude_From_Report_YN = Value
                    NotifyPropertyChanged("Exclude_From_Report_YN")
                End If
            End If
        End Set
    End Property

    Public Property Reg_Num_NR() As Nullable(Of Decimal)
        Get
            If (m_Reg_Num_NR.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Reg_Num_NR.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' Numeric change rule, so a register number of 2 set over 2.00 is treated as equal and
            ' stays silent.
            If (Value.HasValue And m_Reg_Num_NR.HasValue = False) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")

            ElseIf (m_Reg_Num_NR.HasValue And Value.HasValue = False) Then
                m_Reg_Num_NR = Value
                NotifyPropertyChanged("Reg_Num_NR")

            ElseIf (Value.HasValue And m_Reg_Num_NR.HasValue) Then
                If (Not (Value.Equals(m_Reg_Num_NR))) Then
                    m_Reg_Num_NR = Value
                    NotifyPropertyChanged("Reg_Num_NR")
                End If
            End If
        End Set
    End Property

    Public Property Cust_ID() As Nullable(Of Decimal)
        Get
            If (m_Cust_ID.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Cust_ID.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' Cust_ID clearing to Nothing raises "Cust_ID" only if a value was stored before.
            If (Value.HasValue And m_Cust_ID.HasValue = False) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")

            ElseIf (m_Cust_ID.HasValue And Value.HasValue = False) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")

            ElseIf (Value.HasValue And m_Cust_ID.HasValue) Then
                If (Not (Value.Equals(m_Cust_ID))) Then
                    m_Cust_ID = Value
                    NotifyPropertyChanged("Cust_ID")
                End If
            End If
        End Set
    End Property

    Public Property Discount_Amnt_NR() As Nullable(Of Decimal)
        Get
            If (m_Discount_Amnt_NR.HasValue = False) Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Discount_Amnt_NR.Value)
            End If
        End Get
        Set(Value As Nullable(Of Decimal))
            ' Last numeric column, with the same gained, lost or changed logic. A discount of 0 is
            ' a value, so moving between 0 and Nothing raises a notification.
            If (Value.HasValue And m_Discount_Amnt_NR.HasValue = False) Then
                m_Discount_Amnt_NR = Value
                NotifyPropertyChanged("Discount_Amnt_NR")

            ElseIf (m_Discount_Amnt_NR.HasValue And Value.HasValue = False) Then
                m_Discount_Amnt_NR = Value
                NotifyPropertyChanged("Discount_Amnt_NR")

            ElseIf (Value.HasValue And m_Discount_Amnt_NR.HasValue) Then
                If (Not (Value.Equals(m_Discount_Amnt_NR))) Then
                    m_Discount_Amnt_NR = Value
                    NotifyPropertyChanged("Discount_Amnt_NR")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Original values reflect the last AcceptChanges, not the last BeginEdit. The edit snapshot
    ''' held in the Old fields is never exposed.
    ''' </summary>
    Public ReadOnly Property OriginalExtPrice() As Nullable(Of Decimal)
        Get
            Return m_OrgExtPrice
        End Get
    End Property

    Public ReadOnly Property OriginalDept_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCategory_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Category_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgSub_Category_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDept() As String
        Get
            Return m_OrgDept
        End Get
    End Property

    Public ReadOnly Property OriginalCategory() As String
        Get
            Return m_OrgCategory
        End Get
    End Property

    Public ReadOnly Property OriginalSubCategory() As String
        Get
            Return m_OrgSubCategory
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalSale_DT() As Nullable(Of Date)
        Get
            Return m_OrgSale_DT
        End Get
    End Property

    Public ReadOnly Property OriginalStoreName() As String
        Get
            Return m_OrgStoreName
        End Get
    End Property

    Public ReadOnly Property OriginalExclude_From_Report_YN() As String
        Get
            Return m_OrgExclude_From_Report_YN
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgReg_Num_NR
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
    End Property

    Public ReadOnly Property OriginalDiscount_Amnt_NR() As Nullable(Of Decimal)
        Get
            Return m_OrgDiscount_Amnt_NR
        End Get
    End Property

    ''' <summary>
    ''' No primary key is reported for this row type, so PkId always returns Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Sales_Summary_With_Margin_Disc)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Values go through the property setters, so the change rules above apply. For example, a dto
    ''' holding "" does not replace a stored Nothing string, and equal decimals keep their stored
    ''' scale. StartDataLoad and EndDataLoad bracket all the assignments.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_Sales_Summary_With_Margin_Disc, ByVal Accept As Boolean)
        StartDataLoad()
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID

        ' IsDeleted is taken from the dto before any column value is assigned.
        Me.IsDeleted = dto.IsDeleted
        Me.ExtPrice = dto.ExtPrice
        Me.Dept_ID = dto.Dept_ID
        Me.Category_ID = dto.Category_ID
        Me.Sub_Category_ID = dto.Sub_Category_ID
        Me.Dept = dto.Dept
        Me.Category = dto.Category
        Me.SubCategory = dto.SubCategory
        Me.Store_ID = dto.Store_ID
        Me.Sale_DT = dto.Sale_DT
        Me.StoreName = dto.StoreName
        Me.Exclude_From_Report_YN = dto.Exclude_From_Report_YN
        Me.Reg_Num_NR = dto.Reg_Num_NR
        Me.Cust_ID = dto.Cust_ID
        Me.Discount_Amnt_NR = dto.Discount_Amnt_NR

        EndDataLoad()
        ' With Accept False, the Original values keep their previous baseline. The loaded values
        ' then stand as changes against whatever was accepted before.
        If (Accept) Then
            AcceptChanges()
        End If
        ' Child dtos are loaded last, after the accept step has run.
        LoadDataInChildDtos()
    End Sub


    ''' <summary>
    ''' Builds a new dto on every call and stores it in m_Dto, replacing any dto kept from
    ''' LoadDataFromDto.
    ''' </summary>
    Public Function GetDto() As dtoV_Sales_Summary_With_Margin_Disc
        m_Dto = New dtoV_Sales_Summary_With_Margin_Disc
        m_Dto.DtoGUID = DtoGUID

        m_Dto.IsDeleted = IsDeleted

        ' Only one flag is set. An inserted row reports IsInserted but not HasChanges even if
        ' edited afterwards, and a row that is neither leaves both flags at their dto defaults.
        If (Me.IsInserted) Then
            m_Dto.IsInserted = True
        ElseIf (Me.HasChanges) Then
            m_Dto.HasChanges = True
        End If
        m_Dto.ExtPrice = Me.ExtPrice
        m_Dto.Dept_ID = Me.Dept_ID
        m_Dto.Category_ID = Me.Category_ID
        m_Dto.Sub_Category_ID = Me.Sub_Category_ID
        m_Dto.Dept = Me.Dept
        m_Dto.Category = Me.Category
        m_Dto.SubCategory = Me.SubCategory
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.StoreName = Me.StoreName
        m_Dto.Exclude_From_Report_YN = Me.Exclude_From_Report_YN
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.Cust_ID = Me.Cust_ID
        m_Dto.Discount_Amnt_NR = Me.Discount_Amnt_NR


        ' Child dtos are gathered only after every column has been set on m_Dto.
        GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies only the column values, through the setters, and gives the clone a new DtoGUID.
    ''' IsDeleted, ParentList, the Original baseline and any edit snapshot are not copied from this
    ''' object.
    ''' </summary>
    Public Function GetClone() As V_Sales_Summary_With_Margin_Disc
        Return New V_Sales_Summary_With_Margin_Disc() With {
        .DtoGUID = Guid.NewGuid,
        .ExtPrice = Me.ExtPrice,
        .Dept_ID = Me.Dept_ID,
        .Category_ID = Me.Category_ID,
        .Sub_Category_ID = Me.Sub_Category_ID,
        .Dept = Me.Dept,
        .Category = Me.Category,
        .SubCategory = Me.SubCategory,
        .Store_ID = Me.Store_ID,
        .Sale_DT = Me.Sale_DT,
        .StoreName = Me.StoreName,
        .Exclude_From_Report_YN = Me.Exclude_From_Report_YN,
        .Reg_Num_NR = Me.Reg_Num_NR,
        .Cust_ID = Me.Cust_ID,
        .Discount_Amnt_NR = Me.Discount_Amnt_NR}
    End Function


End Class
