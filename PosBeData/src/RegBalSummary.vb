' Holds one register-balance summary record (store, transaction date, status code, completer and
' audit stamps) plus a child collection of per-register balance rows whose amounts it totals. Data
' comes in through LoadDataFromDto, which sets fields through the property setters, optionally
' accepts them as the baseline, then merges the child dtos into RegBals. Data goes out through
' GetDto, which copies fields and change flags into a new dto and then calls GetChildDtos to
' attach only new, changed and deleted rows. BeginEdit and CancelEdit snapshot and restore fields
' in the m_Old fields, while AcceptChanges copies current values into the m_Org fields that the
' Original properties expose. The m_Dto field is shared state: GetDto and LoadDataFromDto assign
' it, and the child-dto methods read it, so they depend on that order.
Imports GalriVik
Imports PosCommon

Public Class RegBalSummary
  Inherits BaseBizDataObject
#Region " Child Collections "

  ''' <summary>
  ''' Created with this summary as owner. Both constructors register it as a child collection,
  ''' through LoadNew.
  ''' </summary>
  Private m_RegBals As New RegBalCollection(Me)

  ''' <summary>
  ''' Puts the row collection in the base class's ChildCollections through IHasChanges. Each
  ''' constructor calls this exactly once, before anything else touches the instance.
  ''' </summary>
  Public Overrides Sub LoadNew()

    MyBase.ChildCollections.Add(CType(m_RegBals, IHasChanges))
  End Sub
  ''' <summary>
  ''' Writes into m_Dto, so it must run after m_Dto has been assigned, as GetDto does just before
  ''' calling it.
  ''' </summary>
  Public Overrides Sub GetChildDtos()
    ' Unchanged rows are left out, so the array carries only the delta. For example, with three
    ' rows where one is edited, one is new and one was removed, the array holds three dtos: the
    ' edited one, the new one and, from DeletedItems, the removed one.
    Dim NewAndDirtyRegBals = From d As RegBal In RegBals Where d.HasChanges = True Or d.IsInserted = True Select d.GetDto
    Dim AllRegBals As New List(Of dtoRegBal)
    AllRegBals.AddRange(NewAndDirtyRegBals)
    AllRegBals.AddRange(From d As RegBal In RegBals.DeletedItems Select d.GetDto)
    m_Dto.RegBals = AllRegBals.ToArray

  End Sub
  ''' <summary>
  ''' When the dto carried no child array, the merge is skipped and the rows already in RegBals stay
  ''' as they are.
  ''' </summary>
  Public Overrides Sub LoadDataInChildDtos()
    If Not m_Dto.RegBals Is Nothing Then
      RegBals.MergeDtos(m_Dto.RegBals)
    End If

  End Sub
  Public Property RegBals As RegBalCollection
    Get
      Return m_RegBals
    End Get
    Set(ByVal Value As RegBalCollection)
      m_RegBals = Value
    End Set
  End Property

#End Region
  ''' <summary>
  ''' Base defaults are applied first. The status is then set through its setter, so a change
  ''' notification is raised unless the status already holds "OPEN".
  ''' </summary>
  Public Overrides Sub LoadDefaults()
    MyBase.LoadDefaults()
    Ref_Reg_Bal_Sts_CD = "OPEN"
  End Sub

  ''' <summary>
  ''' Each total below is recomputed over the current rows on every read. Nothing is cached, so the
  ''' totals follow row edits at once.
  ''' </summary>
  Public ReadOnly Property TotalSales As Decimal
    Get
      ' Summing nullable decimals skips Nothing values and gives 0 for an empty collection, so
      ' .Value does not fail. For example, rows with sales 10, Nothing and 5 give 15.
      Return RegBals.Select(Function(p) p.Sales_NR).Sum.Value
    End Get
  End Property
  Public ReadOnly Property TotalTax As Decimal
    Get
      Return RegBals.Select(Function(p) p.Tax_NR).Sum.Value
    End Get
  End Property
  ''' <summary>
  ''' Reads both sums again, which means the rows are enumerated twice.
  ''' </summary>
  Public ReadOnly Property TotalSalesWithTax As Decimal
    Get
      Return TotalSales + TotalTax
    End Get
  End Property
  ''' <summary>
  ''' Sums each row's drawer cash minus its starting cash. TotalCashWithStartCash below sums the
  ''' drawer cash including the starting cash.
  ''' </summary>
  Public ReadOnly Property TotalCash As Decimal
    Get
      Return RegBals.Select(Function(p) p.DrawerCashLessStartingCash).Sum
    End Get
  End Property
  Public ReadOnly Property TotalCashWithStartCash As Decimal
    Get
      Return RegBals.Select(Function(p) p.DrawerCash).Sum
    End Get
  End Property
    Public ReadOnly Property TotalChecks As Decimal
    Get
      Return RegBals.Select(Function(p) p.DrawerChecks).Sum
    End Get
  End Property
    Public ReadOnly Property TotalCardPymts As Decimal
    Get
      Return RegBals.Select(Function(p) p.TotalCardPayments).Sum
    End Get
  End Property
    Public ReadOnly Property TotalPymtsWithDiscounts As Decimal
    Get
      Return RegBals.Select(Function(p) p.TotalPaymentsAndDiscounts).Sum
    End Get
  End Property
    Public ReadOnly Property TotalMfgDiscount As Decimal
    Get
      Return RegBals.Select(Function(p) p.TotalMfgDiscounts).Sum
    End Get
  End Property
  Public ReadOnly Property TotalOverShortAmount As Decimal
    Get
      Return RegBals.Select(Function(p) p.TotalOverShort).Sum
    End Get
  End Property
  ''' <summary>
  ''' The denomination totals below add up the matching per-row breakdown across all registers in
  ''' the summary.
  ''' </summary>
  Public ReadOnly Property SummaryTotalOnes As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalOnes).Sum
    End Get
  End Property
  Public ReadOnly Property SummaryTotalTwos As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalTwos).Sum
    End Get
  End Property
  Public ReadOnly Property SummaryTotalFives As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalFives).Sum
    End Get
  End Property
  Public ReadOnly Property SummaryTotalTens As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalTens).Sum
    End Get
  End Property
  Public ReadOnly Property SummaryTotalTwentys As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalTwentys).Sum
    End Get
  End Property
  Public ReadOnly Property SummaryTotalFiftys As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalFiftys).Sum
    End Get
  End Property
  Public ReadOnly Property SummaryTotalHundreds As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalHundreds).Sum
    End Get
  End Property
  Public ReadOnly Property SummaryTotalLooseCoins As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalLooseCoins).Sum
    End Get
  End Property
  Public ReadOnly Property SummaryTotalRolledCoins As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalRolledCoins).Sum
    End Get
  End Property
  Public ReadOnly Property SummaryTotalOther As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.TotalOther).Sum
    End Get
  End Property
  ''' <summary>
  ''' Start_Cash_NR is nullable. As with TotalSales, missing values are skipped and an empty set
  ''' sums to 0.
  ''' </summary>
  Public ReadOnly Property SummaryTotalStartCash As Decimal
    Get
      Return RegBals.Select(Function(bb) bb.Start_Cash_NR).Sum.Value
    End Get
  End Property
  ''' <summary>
  ''' Built on TotalCash, so starting cash is excluded. For example, 300 drawer cash with 100
  ''' starting cash and 50 in checks gives 200 + 50 = 250.
  ''' </summary>
  Public ReadOnly Property TotalCashAndChecks As Decimal
    Get
      Return TotalCash + TotalChecks
    End Get
  End Property
#Region " Constructors "
  Public Sub New()
    LoadNew()
  End Sub
  ''' <summary>
  ''' Writes the backing fields directly rather than through the setters, so no change notifications
  ''' are raised. The Original values stay Nothing until AcceptChanges runs.
  ''' </summary>
  Public Sub New( _
    ByVal nReg_Bal_Summary_ID As Nullable(Of Decimal), _
    ByVal nStore_ID As Nullable(Of Decimal), _
    ByVal nTrans_DT As Nullable(Of DateTime), _
    ByVal nRef_Reg_Bal_Sts_CD As String, _
    ByVal nCompleted_BY As Nullable(Of Decimal), _
    ByVal nCreat_DT As Nullable(Of DateTime), _
    ByVal nCreat_BY As String, _
    ByVal nMod_DT As Nullable(Of DateTime), _
    ByVal nMod_BY As String _
  )
    LoadNew()
    m_Reg_Bal_Summary_ID = nReg_Bal_Summary_ID
    m_Store_ID = nStore_ID
    m_Trans_DT = nTrans_DT
    m_Ref_Reg_Bal_Sts_CD = nRef_Reg_Bal_Sts_CD
    m_Completed_BY = nCompleted_BY
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
  End Sub
#End Region
#Region " ParentList "
  ''' <summary>
  ''' CancelEdit reads this field to take a new, cancelled summary back out of its owning list.
  ''' </summary>
  Friend m_ParentList As RegBalSummaryCollection
  Public Property ParentList() As RegBalSummaryCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal Value As RegBalSummaryCollection)
      m_ParentList = Value
    End Set
  End Property
#End Region
#Region " AcceptChanges And BeginEdit And CancelEdit "
  ''' <summary>
  ''' Snapshot of the fields taken by BeginEdit and restored by CancelEdit.
  ''' </summary>
  Dim m_OldReg_Bal_Summary_ID As Nullable(Of Decimal)
  Dim m_OldStore_ID As Nullable(Of Decimal)
  Dim m_OldTrans_DT As Nullable(Of DateTime)
  Dim m_OldRef_Reg_Bal_Sts_CD As String
  Dim m_OldCompleted_BY As Nullable(Of Decimal)
  Dim m_OldCreat_DT As Nullable(Of DateTime)
  Dim m_OldCreat_BY As String
  Dim m_OldMod_DT As Nullable(Of DateTime)
  Dim m_OldMod_BY As String

  ''' <summary>
  ''' Makes the current values the new baseline returned by the Original properties, then lets the
  ''' base class finish its own acceptance.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgReg_Bal_Summary_ID = m_Reg_Bal_Summary_ID
    m_OrgStore_ID = m_Store_ID
    m_OrgTrans_DT = m_Trans_DT
    m_OrgRef_Reg_Bal_Sts_CD = m_Ref_Reg_Bal_Sts_CD
    m_OrgCompleted_BY = m_Completed_BY
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    MyBase.AcceptChanges()
  End Sub
  ''' <summary>
  ''' The guard means repeated BeginEdit calls keep the first snapshot. Editing Store_ID from 1 to 2
  ''' and calling BeginEdit again still lets CancelEdit restore 1.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If Not m_Editing Then
      m_OldReg_Bal_Summary_ID = m_Reg_Bal_Summary_ID
      m_OldStore_ID = m_Store_ID
      m_OldTrans_DT = m_Trans_DT
      m_OldRef_Reg_Bal_Sts_CD = m_Ref_Reg_Bal_Sts_CD
      m_OldCompleted_BY = m_Completed_BY
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
    End If
    m_Editing = True
  End Sub


  ''' <summary>
  ''' Restored values go straight into the fields without notifications. The child rows are not
  ''' touched.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing Then
      m_Reg_Bal_Summary_ID = m_OldReg_Bal_Summary_ID
      m_Store_ID = m_OldStore_ID
      m_Trans_DT = m_OldTrans_DT
      m_Ref_Reg_Bal_Sts_CD = m_OldRef_Reg_Bal_Sts_CD
      m_Completed_BY = m_OldCompleted_BY
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
    End If
    ' This runs whether or not an edit was open, so a new summary that has a parent list is
    ' removed from it on any cancel.
    If m_NewObject = True And Not m_ParentList Is Nothing Then
      m_ParentList.Remove(Me)
    End If
    m_Editing = False
  End Sub
#End Region
#Region " Public Properties "
  ''' <summary>
  ''' Carried to and from the dto unchanged; unlike the data fields, its setter raises no
  ''' notification.
  ''' </summary>
  Dim m_DtoGUID As Guid
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get
    Set(ByVal Value As Guid)
      m_DtoGUID = Value
    End Set
  End Property
  Dim m_Reg_Bal_Summary_ID As Nullable(Of Decimal)
  ''' <summary>
  ''' The setter raises a notification only on a real change: Nothing to a value, a value to
  ''' Nothing, or one value to a different value. Setting 5 over an existing 5, or Nothing over
  ''' Nothing, does nothing.
  ''' </summary>
  Public Property Reg_Bal_Summary_ID() As Nullable(Of Decimal)
    Get
      If Not m_Reg_Bal_Summary_ID.HasValue Then
        Return Nothing
      Else
        Return m_Reg_Bal_Summary_ID.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Reg_Bal_Summary_ID.HasValue Then
        m_Reg_Bal_Summary_ID = Value
        NotifyPropertyChanged("Reg_Bal_Summary_ID")
      ElseIf m_Reg_Bal_Summary_ID.HasValue And Not Value.HasValue Then
        m_Reg_Bal_Summary_ID = Value
        NotifyPropertyChanged("Reg_Bal_Summary_ID")
      ElseIf Value.HasValue AndAlso m_Reg_Bal_Summary_ID.HasValue AndAlso Not Value.Equals(m_Reg_Bal_Summary_ID) Then
        m_Reg_Bal_Summary_ID = Value
        NotifyPropertyChanged("Reg_Bal_Summary_ID")
      End If
    End Set
  End Property
  Dim m_Store_ID As Nullable(Of Decimal)
  Public Property Store_ID() As Nullable(Of Decimal)
    Get
      If Not m_Store_ID.HasValue Then
        Return Nothing
      Else
        Return m_Store_ID.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Store_ID.HasValue Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
        m_Store_ID = Value
        NotifyPropertyChanged("Store_ID")
      End If
    End Set
  End Property
  Dim m_Trans_DT As Nullable(Of DateTime)
  Public Property Trans_DT() As Nullable(Of DateTime)
    Get
      If Not m_Trans_DT.HasValue Then
        Return Nothing
      Else
        Return m_Trans_DT.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))
      If Value.HasValue And Not m_Trans_DT.HasValue Then
        m_Trans_DT = Value
        NotifyPropertyChanged("Trans_DT")
      ElseIf m_Trans_DT.HasValue And Not Value.HasValue Then
        m_Trans_DT = Value
        NotifyPropertyChanged("Trans_DT")
      ElseIf Value.HasValue AndAlso m_Trans_DT.HasValue AndAlso Not Value.Equals(m_Trans_DT) Then
        m_Trans_DT = Value
        NotifyPropertyChanged("Trans_DT")
      End If
    End Set
  End Property
  Dim m_Ref_Reg_Bal_Sts_CD As String
  ''' <summary>
  ''' Nothing and the empty string count as the same here. Over "OPEN", setting "" stores it and
  ''' notifies, but over Nothing, setting "" leaves the field Nothing. Comparison is ordinal and
  ''' case-sensitive, so "open" replacing "OPEN" notifies.
  ''' </summary>
  Public Property Ref_Reg_Bal_Sts_CD() As String
    Get
      Return m_Ref_Reg_Bal_Sts_CD
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Reg_Bal_Sts_CD) Then
        m_Ref_Reg_Bal_Sts_CD = Value
        NotifyPropertyChanged("Ref_Reg_Bal_Sts_CD")
      ElseIf Not String.IsNullOrEmpty(m_Ref_Reg_Bal_Sts_CD) And String.IsNullOrEmpty(Value) Then
        m_Ref_Reg_Bal_Sts_CD = Value
        NotifyPropertyChanged("Ref_Reg_Bal_Sts_CD")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Reg_Bal_Sts_CD) AndAlso Not Value.Equals(m_Ref_Reg_Bal_Sts_CD) Then
        m_Ref_Reg_Bal_Sts_CD = Value
        NotifyPropertyChanged("Ref_Reg_Bal_Sts_CD")
      End If
    End Set
  End Property
  Dim m_Completed_BY As Nullable(Of Decimal)
  Public Property Completed_BY() As Nullable(Of Decimal)
    Get
      If Not m_Completed_BY.HasValue Then
        Return Nothing
      Else
        Return m_Completed_BY.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of Decimal))
      If Value.HasValue And Not m_Completed_BY.HasValue Then
        m_Completed_BY = Value
        NotifyPropertyChanged("Completed_BY")
      ElseIf m_Completed_BY.HasValue And Not Value.HasValue Then
        m_Completed_BY = Value
        NotifyPropertyChanged("Completed_BY")
      ElseIf Value.HasValue AndAlso m_Completed_BY.HasValue AndAlso Not Value.Equals(m_Completed_BY) Then
        m_Completed_BY = Value
        NotifyPropertyChanged("Completed_BY")
      End If
    End Set
  End Property
  Dim m_Creat_DT As Nullable(Of DateTime)
  Public Property Creat_DT() As Nullable(Of DateTime)
    Get
      If Not m_Creat_DT.HasValue Then
        Return Nothing
      Else
        Return m_Creat_DT.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))
      If Value.HasValue And Not m_Creat_DT.HasValue Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Follows the same empty-or-Nothing rules as the status code setter.
  ''' </summary>
  Dim m_Creat_BY As String
  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      End If
    End Set
  End Property
  Dim m_Mod_DT As Nullable(Of DateTime)
  Public Property Mod_DT() As Nullable(Of DateTime)
    Get
      If Not m_Mod_DT.HasValue Then
        Return Nothing
      Else
        Return m_Mod_DT.Value
      End If
    End Get
    Set(ByVal Value As Nullable(Of DateTime))
      If Value.HasValue And Not m_Mod_DT.HasValue Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      End If
    End Set
  End Property
  ''' <summary>
  ''' Follows the same empty-or-Nothing rules as the status code setter.
  ''' </summary>
  Dim m_Mod_BY As String
  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal Value As String)
      If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      End If
    End Set
  End Property

#End Region
#Region " ReadOnly Properties "
#Region " Original Properties "
  ''' <summary>
  ''' The Original properties return the values captured by the last AcceptChanges, or Nothing if it
  ''' has never run.
  ''' </summary>
  Dim m_OrgReg_Bal_Summary_ID As Nullable(Of Decimal)
  Public ReadOnly Property OriginalReg_Bal_Summary_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgReg_Bal_Summary_ID
    End Get
  End Property
  Dim m_OrgStore_ID As Nullable(Of Decimal)
  Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
    Get
      Return m_OrgStore_ID
    End Get
  End Property
  Dim m_OrgTrans_DT As Nullable(Of DateTime)
  Public ReadOnly Property OriginalTrans_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgTrans_DT
    End Get
  End Property
  Dim m_OrgRef_Reg_Bal_Sts_CD As String
  Public ReadOnly Property OriginalRef_Reg_Bal_Sts_CD() As String
    Get
      Return m_OrgRef_Reg_Bal_Sts_CD
    End Get
  End Property
  Dim m_OrgCompleted_BY As Nullable(Of Decimal)
  Public ReadOnly Property OriginalCompleted_BY() As Nullable(Of Decimal)
    Get
      Return m_OrgCompleted_BY
    End Get
  End Property
  Dim m_OrgCreat_DT As Nullable(Of DateTime)
  Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property
  Dim m_OrgCreat_BY As String
  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property
  Dim m_OrgMod_DT As Nullable(Of DateTime)
  Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
    Get
      Return m_OrgMod_DT
    End Get
  End Property
  Dim m_OrgMod_BY As String
  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property

#End Region
#Region " Keys Properties "
  ''' <summary>
  ''' Returns the boxed summary ID, or Nothing while the record has no ID.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Reg_Bal_Summary_ID
    End Get
  End Property

#End Region
#End Region
#Region " LoadDataFromDto and GetDto and Merge methods "
  ''' <summary>
  ''' Holds the dto last loaded or built. GetChildDtos fills its RegBals array and
  ''' LoadDataInChildDtos reads from it.
  ''' </summary>
  Private m_Dto As dtoRegBalSummary
#Region "LoadDataFromDto"
  ''' <summary>
  ''' Loads the dto and accepts it, so the loaded values become the Original baseline.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoRegBalSummary)
    LoadDataFromDto(dto, True)

  End Sub
  ''' <summary>
  ''' Fields are assigned through their setters between StartDataLoad and EndDataLoad, then accepted
  ''' if asked, and only then are the child rows merged. With Accept False, the loaded values stay
  ''' pending against the previous Original values.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoRegBalSummary, ByVal Accept As Boolean)
    StartDataLoad()
    m_Dto = dto

    DtoGUID = dto.DtoGUID
    IsDeleted = dto.IsDeleted
    Reg_Bal_Summary_ID = dto.Reg_Bal_Summary_ID
    Store_ID = dto.Store_ID
    Trans_DT = dto.Trans_DT
    Ref_Reg_Bal_Sts_CD = dto.Ref_Reg_Bal_Sts_CD
    Completed_BY = dto.Completed_BY
    Creat_DT = dto.Creat_DT
    Creat_BY = dto.Creat_BY
    Mod_DT = dto.Mod_DT
    Mod_BY = dto.Mod_BY
    EndDataLoad()
    If Accept Then AcceptChanges()
    LoadDataInChildDtos()
  End Sub
#End Region
#Region "GetDto"
  ''' <summary>
  ''' Each call replaces m_Dto with a new dto, so the RegBals array that GetChildDtos fills belongs
  ''' to the returned instance.
  ''' </summary>
  Public Function GetDto() As dtoRegBalSummary
    m_Dto = New dtoRegBalSummary
    m_Dto.DtoGUID = DtoGUID
    m_Dto.IsDeleted = IsDeleted
    ' IsInserted takes precedence, so only one flag is set. A new summary that was also edited is
    ' sent with IsInserted only.
    If IsInserted Then
      m_Dto.IsInserted = True
    ElseIf HasChanges Then
      m_Dto.HasChanges = True
    End If


    m_Dto.Reg_Bal_Summary_ID = Reg_Bal_Summary_ID
    m_Dto.Store_ID = Store_ID
    m_Dto.Trans_DT = Trans_DT
    m_Dto.Ref_Reg_Bal_Sts_CD = Ref_Reg_Bal_Sts_CD
    m_Dto.Completed_BY = Completed_BY
    m_Dto.Creat_DT = Creat_DT
    m_Dto.Creat_BY = Creat_BY
    m_Dto.Mod_DT = Mod_DT
    m_Dto.Mod_BY = Mod_BY
    GetChildDtos()

    Return m_Dto
  End Function
#End Region
#End Region
#Region " GetClone "

  ''' <summary>
  ''' Copies only the scalar fields, through the setters, onto a freshly constructed summary. The
  ''' clone gets its own empty row collection, no DtoGUID, and no Original values.
  ''' </summary>
  Public Function GetClone() As RegBalSummary
    Dim clone As New RegBalSummary
    clone.Reg_Bal_Summary_ID = Reg_Bal_Summary_ID
    clone.Store_ID = Store_ID
    clone.Trans_DT = Trans_DT
    clone.Ref_Reg_Bal_Sts_CD = Ref_Reg_Bal_Sts_CD
    clone.Completed_BY = Completed_BY
    clone.Creat_DT = Creat_DT
    clone.Creat_BY = Creat_BY
    clone.Mod_DT = Mod_DT
    clone.Mod_BY = Mod_BY
    Return clone
  End Function

#End Region
End Class
