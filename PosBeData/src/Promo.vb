' Represents one promotion record as an editable business object that also carries its promotion
' detail items, and moves it to and from the dtoPromo transfer object. LoadDataFromDto feeds a dto
' through the property setters, can snapshot the result as the original values through
' AcceptChanges, and then merges any child dtos into PromoItems. GetDto goes the other way: it
' builds a fresh dto from the current values and attaches only the child items that were changed,
' inserted or deleted. BeginEdit and CancelEdit give a single-level undo over the scalar fields,
' and CancelEdit also drops a new, cancelled object from its parent PromoCollection. Every public
' column setter raises a change notice only when the value really changes, so loads and clones
' notify just for columns that differ from what the object already holds.
Imports GalriVik
Imports PosCommon

''' <summary>
''' Each column is held three times: the m_ fields are the live values, the m_Old fields are the
''' snapshot taken by BeginEdit for CancelEdit, and the m_Org fields are the snapshot taken by
''' AcceptChanges and exposed through the Original properties.
''' </summary>
Public Class Promo
    Inherits BaseBizDataObject
    ''' <summary>
    ''' The collection is created per instance and given this object as its owner; LoadNew then
    ''' registers it in ChildCollections, so both constructors end up with one empty child list that
    ''' is already registered.
    ''' </summary>
    Private m_PromoItems As New V_PromoDtlCollection(Me)
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto that was loaded or built. LoadDataInChildDtos reads its child array and
    ''' GetChildDtos writes into it, so both rely on LoadDataFromDto or GetDto having set it first.
    ''' </summary>
    Private m_Dto As dtoPromo
    ''' <summary>
    ''' The live column values. Only the public setters raise NotifyPropertyChanged; the
    ''' parameterised constructor and CancelEdit write these fields directly and raise nothing.
    ''' </summary>
    Private m_Promo_ID As Nullable(Of Decimal)
    Private m_Promo_Name_TX As String
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Start_DT As Nullable(Of Date)
    Private m_End_DT As Nullable(Of Date)
    Private m_Promo_Type As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Reg_Price_NR As Nullable(Of Decimal)
    Private m_Promo_Price_NR As Nullable(Of Decimal)
    Private m_MixMatchPrice_NR As Nullable(Of Decimal)
    Private m_Promo_Qty_NR As Nullable(Of Decimal)
    Private m_Promo_Split_Price_NR As Nullable(Of Decimal)
    Private m_Promo_Tier_Type As String
    Private m_Promo_PriceChange_Type As String
    Private m_Prompt_Before_Add_YN As String
    Private m_Auto_Add_YN As String
    Private m_Combination_YN As String
    Private m_Ref_Mix_Match_CD As String
    Private m_Auto_Remove_YN As String
    Private m_Promo_On_Hold_YN As String
    Private m_Price_Groups As String

    ''' <summary>
    ''' Snapshot for CancelEdit. It is filled only when BeginEdit is called while no edit is in
    ''' progress, so it holds the values from the start of the outermost edit.
    ''' </summary>
    Private m_OldPromo_ID As Nullable(Of Decimal)
    Private m_OldPromo_Name_TX As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldStart_DT As Nullable(Of Date)
    Private m_OldEnd_DT As Nullable(Of Date)
    Private m_OldPromo_Type As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldReg_Price_NR As Nullable(Of Decimal)
    Private m_OldPromo_Price_NR As Nullable(Of Decimal)
    Private m_OldMixMatchPrice_NR As Nullable(Of Decimal)
    Private m_OldPromo_Qty_NR As Nullable(Of Decimal)
    Private m_OldPromo_Split_Price_NR As Nullable(Of Decimal)
    Private m_OldPromo_Tier_Type As String
    Private m_OldPromo_PriceChange_Type As String
    Private m_OldPrompt_Before_Add_YN As String
    Private m_OldAuto_Add_YN As String
    Private m_OldCombination_YN As String
    Private m_OldRef_Mix_Match_CD As String
    Private m_OldAuto_Remove_YN As String
    Private m_OldPromo_On_Hold_YN As String
    Private m_OldPrice_Groups As String

    '- store the original values of columns for use on updates,
    '- when the primary key has been changed.
    Private m_OrgPromo_ID As Nullable(Of Decimal)
    ''' <summary>
    ''' These stay Nothing until AcceptChanges runs at least once, for example after either
    ''' constructor when no load has followed.
    ''' </summary>
    Private m_OrgPromo_Name_TX As String
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgStart_DT As Nullable(Of Date)
    Private m_OrgEnd_DT As Nullable(Of Date)
    Private m_OrgPromo_Type As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgReg_Price_NR As Nullable(Of Decimal)
    Private m_OrgPromo_Price_NR As Nullable(Of Decimal)
    Private m_OrgMixMatchPrice_NR As Nullable(Of Decimal)
    Private m_OrgPromo_Qty_NR As Nullable(Of Decimal)
    Private m_OrgPromo_Split_Price_NR As Nullable(Of Decimal)
    Private m_OrgPromo_Tier_Type As String
    Private m_OrgPromo_PriceChange_Type As String
    Private m_OrgPrompt_Before_Add_YN As String
    Private m_OrgAuto_Add_YN As String
    Private m_OrgCombination_YN As String
    Private m_OrgRef_Mix_Match_CD As String
    Private m_OrgAuto_Remove_YN As String
    Private m_OrgPromo_On_Hold_YN As String
    Private m_OrgPrice_Groups As String

    ''' <summary>
    ''' Values go through the public setters, and on a new object every field starts empty, so each
    ''' assignment here takes the first setter branch and raises a change notice.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
      Activ_YN = "Y"
      Ref_Mix_Match_CD = "BXGXP"
      Combination_YN = "N"
      Auto_Add_YN = "N"
      Prompt_Before_Add_YN = "N"
      Auto_Remove_YN = "N"
      Promo_Type = "SALE"
      ' Formats today's date as a short date string, appends a fixed time and parses the result in
      ' the current culture, giving today's date at 01:00 rather than at midnight.
      Start_DT = Date.Parse(Date.Today.ToShortDateString & " 1:00 AM")
      ' The Integer 0 widens to a Nullable Decimal holding 0, which is a real value and not the
      ' same as Nothing, so Store_ID.HasValue is True afterwards.
      Store_ID = 0
    End Sub

    ''' <summary>
    ''' Both constructors call this, so the child collection is registered exactly once per
    ''' instance. A collection assigned later through PromoItems is not added to ChildCollections by
    ''' this class.
    ''' </summary>
    Public Overrides Sub LoadNew()
      ChildCollections.Add(m_PromoItems)
    End Sub

    ''' <summary>
    ''' Sends only the child rows the server has to act on. Items with no changes that are not
    ''' inserted are left out, so a promotion whose details are untouched gets an empty array rather
    ''' than Nothing.
    ''' </summary>
    Public Overrides Sub GetChildDtos()
      Dim dtos As New List(Of dtoV_PromoDtl)
      ' Uses Or and not OrElse, so both HasChanges and IsInserted are read for every item; an item
      ' that is both appears only once because it is selected once.
      dtos.AddRange(From d In PromoItems Where d.HasChanges Or d.IsInserted Select d.GetDto)
      ' Deleted items are appended after the changed ones and come from DeletedItems, not from the
      ' visible list, so they still reach the dto even though they were removed from PromoItems.
      dtos.AddRange(From d In PromoItems.DeletedItems Select d.GetDto)
      ' Requires m_Dto to exist; GetDto creates a new dto just before it calls this method.
      m_Dto.PromoItems = dtos.ToArray
    End Sub

    ''' <summary>
    ''' Merges incoming child dtos into the existing PromoItems. When the dto carries no child
    ''' array, the current children stay exactly as they were.
    ''' </summary>
    Public Overrides Sub LoadDataInChildDtos()
      If m_Dto.PromoItems IsNot Nothing Then
        PromoItems.MergeDtos(m_Dto.PromoItems)
      End If
    End Sub

    ''' <summary>
    ''' Replacing the collection here changes what GetChildDtos and LoadDataInChildDtos work on, but
    ''' it does not touch ChildCollections, which keeps the instance that was registered at
    ''' construction.
    ''' </summary>
    Public Property PromoItems() As V_PromoDtlCollection
      Get
        Return m_PromoItems
      End Get
      Set(value As V_PromoDtlCollection)
        m_PromoItems = value
      End Set
    End Property

    ''' <summary>
    ''' Leaves every column empty; LoadDefaults is not called here, so callers that want the
    ''' defaults must call it themselves.
    ''' </summary>
    Public Sub New()
      MyBase.New()
      LoadNew()
    End Sub

    ''' <summary>
    ''' This constructor writes the fields directly. No change notices are raised, and neither the
    ''' Old nor the Org values are set here. Like the parameterless constructor, it calls LoadNew,
    ''' so PromoItems is added to ChildCollections.
    ''' </summary>
    Public Sub New(ByVal nPromo_ID As Nullable(Of Decimal), ByVal nPromo_Name_TX As String, ByVal nStore_ID As Nullable(Of Decimal), ByVal nStart_DT As Nullable(Of Date), ByVal nEnd_DT As Nullable(Of Date), ByVal nPromo_Type As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nReg_Price_NR As Nullable(Of Decimal), ByVal nPromo_Price_NR As Nullable(Of Decimal), ByVal nMixMatchPrice_NR As Nullable(Of Decimal), ByVal nPromo_Qty_NR As Nullable(Of Decimal), ByVal nPromo_Split_Price_NR As Nullable(Of Decimal), ByVal nPromo_Tier_Type As String, ByVal nPromo_PriceChange_Type As String, ByVal nPrompt_Before_Add_YN As String, ByVal nAuto_Add_YN As String, ByVal nCombination_YN As String, ByVal nRef_Mix_Match_CD As String, ByVal nAuto_Remove_YN As String, ByVal nPromo_On_Hold_YN As String, ByVal nPrice_Groups As String)
      ' Runs before the fields are assigned, so the child collection is registered even though
      ' none of the property setters run in this constructor.
      LoadNew()
      m_Promo_ID = nPromo_ID
      m_Promo_Name_TX = nPromo_Name_TX
      m_Store_ID = nStore_ID
      m_Start_DT = nStart_DT
      m_End_DT = nEnd_DT
      m_Promo_Type = nPromo_Type
      m_Creat_DT = nCreat_DT
      m_Creat_BY = nCreat_BY
      m_Mod_DT = nMod_DT
      m_Mod_BY = nMod_BY
      m_Activ_YN = nActiv_YN
      m_Reg_Price_NR = nReg_Price_NR
      m_Promo_Price_NR = nPromo_Price_NR
      m_MixMatchPrice_NR = nMixMatchPrice_NR
      m_Promo_Qty_NR = nPromo_Qty_NR
      m_Promo_Split_Price_NR = nPromo_Split_Price_NR
      m_Promo_Tier_Type = nPromo_Tier_Type
      m_Promo_PriceChange_Type = nPromo_PriceChange_Type
      m_Prompt_Before_Add_YN = nPrompt_Before_Add_YN
      m_Auto_Add_YN = nAuto_Add_YN
      m_Combination_YN = nCombination_YN
      m_Ref_Mix_Match_CD = nRef_Mix_Match_CD
      m_Auto_Remove_YN = nAuto_Remove_YN
      m_Promo_On_Hold_YN = nPromo_On_Hold_YN
      m_Price_Groups = nPrice_Groups
    End Sub

    ''' <summary>
    ''' Declared Friend so that code in this assembly, such as the collection, can set the
    ''' back-reference without going through the property. CancelEdit uses it to remove a new,
    ''' cancelled object.
    ''' </summary>
    Friend m_ParentList As PromoCollection
    Public Property ParentList() As PromoCollection
      Get
        Return m_ParentList
      End Get
      Set(ByVal Value As PromoCollection)
        m_ParentList = Value
      End Set
    End Property

    ''' <summary>
    ''' Copies every live field into the m_Org snapshot and then calls the base method, so the
    ''' Original properties match the current values once this returns.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
      m_OrgPromo_ID = m_Promo_ID
      m_OrgPromo_Name_TX = m_Promo_Name_TX
      m_OrgStore_ID = m_Store_ID
      m_OrgStart_DT = m_Start_DT
      m_OrgEnd_DT = m_End_DT
      m_OrgPromo_Type = m_Promo_Type
      m_OrgCreat_DT = m_Creat_DT
      m_OrgCreat_BY = m_Creat_BY
      m_OrgMod_DT = m_Mod_DT
      m_OrgMod_BY = m_Mod_BY
      m_OrgActiv_YN = m_Activ_YN
      m_OrgReg_Price_NR = m_Reg_Price_NR
      m_OrgPromo_Price_NR = m_Promo_Price_NR
      m_OrgMixMatchPrice_NR = m_MixMatchPrice_NR
      m_OrgPromo_Qty_NR = m_Promo_Qty_NR
      m_OrgPromo_Split_Price_NR = m_Promo_Split_Price_NR
      m_OrgPromo_Tier_Type = m_Promo_Tier_Type
      m_OrgPromo_PriceChange_Type = m_Promo_PriceChange_Type
      m_OrgPrompt_Before_Add_YN = m_Prompt_Before_Add_YN
      m_OrgAuto_Add_YN = m_Auto_Add_YN
      m_OrgCombination_YN = m_Combination_YN
      m_OrgRef_Mix_Match_CD = m_Ref_Mix_Match_CD
      m_OrgAuto_Remove_YN = m_Auto_Remove_YN
      m_OrgPromo_On_Hold_YN = m_Promo_On_Hold_YN
      m_OrgPrice_Groups = m_Price_Groups
      ' Called after the Org copy, so base logic that runs here already sees the Original
      ' properties set to the current values.
      MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshots only on the first call. A second BeginEdit while editing leaves the snapshot
    ''' alone, so CancelEdit still goes back to the values from before the first call. For example:
    ''' BeginEdit, set Promo_Name_TX to A, BeginEdit, set it to B, CancelEdit restores the name from
    ''' before A.
    ''' </summary>
    Public Overrides Sub BeginEdit()
      If Not m_Editing Then
        m_OldPromo_ID = m_Promo_ID
        m_OldPromo_Name_TX = m_Promo_Name_TX
        m_OldStore_ID = m_Store_ID
        m_OldStart_DT = m_Start_DT
        m_OldEnd_DT = m_End_DT
        m_OldPromo_Type = m_Promo_Type
        m_OldCreat_DT = m_Creat_DT
        m_OldCreat_BY = m_Creat_BY
        m_OldMod_DT = m_Mod_DT
        m_OldMod_BY = m_Mod_BY
        m_OldActiv_YN = m_Activ_YN
        m_OldReg_Price_NR = m_Reg_Price_NR
        m_OldPromo_Price_NR = m_Promo_Price_NR
        m_OldMixMatchPrice_NR = m_MixMatchPrice_NR
        m_OldPromo_Qty_NR = m_Promo_Qty_NR
        m_OldPromo_Split_Price_NR = m_Promo_Split_Price_NR
        m_OldPromo_Tier_Type = m_Promo_Tier_Type
        m_OldPromo_PriceChange_Type = m_Promo_PriceChange_Type
        m_OldPrompt_Before_Add_YN = m_Prompt_Before_Add_YN
        m_OldAuto_Add_YN = m_Auto_Add_YN
        m_OldCombination_YN = m_Combination_YN
        m_OldRef_Mix_Match_CD = m_Ref_Mix_Match_CD
        m_OldAuto_Remove_YN = m_Auto_Remove_YN
        m_OldPromo_On_Hold_YN = m_Promo_On_Hold_YN
        m_OldPrice_Groups = m_Price_Groups
      End If
      ' Set unconditionally, so a repeated BeginEdit keeps the object in edit mode without
      ' re-snapshotting.
      m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the fields straight from the m_Old snapshot. Because the setters are bypassed, no
    ''' change notices are raised for the restored values. Fields are restored only while an edit is
    ''' in progress.
    ''' </summary>
    Public Overrides Sub CancelEdit()
      If m_Editing Then
        m_Promo_ID = m_OldPromo_ID
        m_Promo_Name_TX = m_OldPromo_Name_TX
        m_Store_ID = m_OldStore_ID
        m_Start_DT = m_OldStart_DT
        m_End_DT = m_OldEnd_DT
        m_Promo_Type = m_OldPromo_Type
        m_Creat_DT = m_OldCreat_DT
        m_Creat_BY = m_OldCreat_BY
        m_Mod_DT = m_OldMod_DT
        m_Mod_BY = m_OldMod_BY
        m_Activ_YN = m_OldActiv_YN
        m_Reg_Price_NR = m_OldReg_Price_NR
        m_Promo_Price_NR = m_OldPromo_Price_NR
        m_MixMatchPrice_NR = m_OldMixMatchPrice_NR
        m_Promo_Qty_NR = m_OldPromo_Qty_NR
        m_Promo_Split_Price_NR = m_OldPromo_Split_Price_NR
        m_Promo_Tier_Type = m_OldPromo_Tier_Type
        m_Promo_PriceChange_Type = m_OldPromo_PriceChange_Type
        m_Prompt_Before_Add_YN = m_OldPrompt_Before_Add_YN
        m_Auto_Add_YN = m_OldAuto_Add_YN
        m_Combination_YN = m_OldCombination_YN
        m_Ref_Mix_Match_CD = m_OldRef_Mix_Match_CD
        m_Auto_Remove_YN = m_OldAuto_Remove_YN
        m_Promo_On_Hold_YN = m_OldPromo_On_Hold_YN
        m_Price_Groups = m_OldPrice_Groups
      End If
      ' Checked even when no edit was in progress, so cancelling a new object that belongs to a
      ' list always removes it from that list. Because this uses And rather than AndAlso, both
      ' sides are evaluated, but comparing m_ParentList with Nothing cannot fail.
      If m_NewObject And m_ParentList IsNot Nothing Then
        m_ParentList.Remove(Me)
      End If
      ' Clears edit mode in every case, so the next BeginEdit takes a fresh snapshot.
      m_Editing = False
    End Sub

    ''' <summary>
    ''' Copied to and from the dto unchanged. GetClone gives each clone a new Guid, so a clone's dto
    ''' does not share the source's Guid.
    ''' </summary>
    Public Property DtoGUID() As Guid
      Get
        Return m_DtoGUID
      End Get
      Set(ByVal value As Guid)
        m_DtoGUID = value
      End Set
    End Property

    ''' <summary>
    ''' Returns Nothing for an empty field and otherwise a Nullable holding the same value, so
    ''' callers see the same result as the field itself.
    ''' </summary>
    Public Property Promo_ID() As Nullable(Of Decimal)
      Get
        If Not m_Promo_ID.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_Promo_ID.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Decimal))

        ' The three branches cover a value appearing, a value being cleared, and a value changing.
        ' When both are empty, or both hold equal values, nothing is stored and no notice is
        ' raised.
        If value.HasValue And Not m_Promo_ID.HasValue Then
          m_Promo_ID = value
          NotifyPropertyChanged("Promo_ID")
        ElseIf m_Promo_ID.HasValue And Not value.HasValue Then
          m_Promo_ID = value
          NotifyPropertyChanged("Promo_ID")
        ElseIf value.HasValue AndAlso m_Promo_ID.HasValue AndAlso Not value.Equals(m_Promo_ID) Then
          m_Promo_ID = value
          NotifyPropertyChanged("Promo_ID")
        End If

      End Set
    End Property

    ''' <summary>
    ''' String columns treat Nothing and an empty string as the same empty state. For example, if
    ''' the field is Nothing and the value is an empty string, neither of the first two branches
    ''' matches, the field stays Nothing and no notice is raised.
    ''' </summary>
    Public Property Promo_Name_TX() As String
      Get
        Return m_Promo_Name_TX
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Promo_Name_TX) Then
          m_Promo_Name_TX = value
          NotifyPropertyChanged("Promo_Name_TX")
        ElseIf Not String.IsNullOrEmpty(m_Promo_Name_TX) And String.IsNullOrEmpty(value) Then
          m_Promo_Name_TX = value
          NotifyPropertyChanged("Promo_Name_TX")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Promo_Name_TX) AndAlso Not value.Equals(m_Promo_Name_TX) Then
          m_Promo_Name_TX = value
          NotifyPropertyChanged("Promo_Name_TX")
        End If

      End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets this to 0. Setting it to Nothing afterwards takes the second branch and
    ''' raises a notice, while setting 0 again matches no branch.
    ''' </summary>
    Public Property Store_ID() As Nullable(Of Decimal)
      Get
        If Not m_Store_ID.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_Store_ID.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Decimal))

        If value.HasValue And Not m_Store_ID.HasValue Then
          m_Store_ID = value
          NotifyPropertyChanged("Store_ID")
        ElseIf m_Store_ID.HasValue And Not value.HasValue Then
          m_Store_ID = value
          NotifyPropertyChanged("Store_ID")
        ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
          m_Store_ID = value
          NotifyPropertyChanged("Store_ID")
        End If

      End Set
    End Property

    ''' <summary>
    ''' The Date comparison includes the time, so replacing today at 01:00 (the LoadDefaults value)
    ''' with today at midnight counts as a change.
    ''' </summary>
    Public Property Start_DT() As Nullable(Of Date)
      Get
        If Not m_Start_DT.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Date)(m_Start_DT.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Date))

        If value.HasValue And Not m_Start_DT.HasValue Then
          m_Start_DT = value
          NotifyPropertyChanged("Start_DT")
        ElseIf m_Start_DT.HasValue And Not value.HasValue Then
          m_Start_DT = value
          NotifyPropertyChanged("Start_DT")
        ElseIf value.HasValue AndAlso m_Start_DT.HasValue AndAlso Not value.Equals(m_Start_DT) Then
          m_Start_DT = value
          NotifyPropertyChanged("Start_DT")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Follows the same three-branch rule as Start_DT. Nothing in this class checks that End_DT
    ''' falls on or after Start_DT.
    ''' </summary>
    Public Property End_DT() As Nullable(Of Date)
      Get
        If Not m_End_DT.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Date)(m_End_DT.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Date))

        If value.HasValue And Not m_End_DT.HasValue Then
          m_End_DT = value
          NotifyPropertyChanged("End_DT")
        ElseIf m_End_DT.HasValue And Not value.HasValue Then
          m_End_DT = value
          NotifyPropertyChanged("End_DT")
        ElseIf value.HasValue AndAlso m_End_DT.HasValue AndAlso Not value.Equals(m_End_DT) Then
          m_End_DT = value
          NotifyPropertyChanged("End_DT")
        End If

      End Set
    End Property

    ''' <summary>
    ''' The comparison is case-sensitive, so setting "sale" after the default "SALE" stores the new
    ''' spelling and raises a notice.
    ''' </summary>
    Public Property Promo_Type() As String
      Get
        Return m_Promo_Type
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Promo_Type) Then
          m_Promo_Type = value
          NotifyPropertyChanged("Promo_Type")
        ElseIf Not String.IsNullOrEmpty(m_Promo_Type) And String.IsNullOrEmpty(value) Then
          m_Promo_Type = value
          NotifyPropertyChanged("Promo_Type")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Promo_Type) AndAlso Not value.Equals(m_Promo_Type) Then
          m_Promo_Type = value
          NotifyPropertyChanged("Promo_Type")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Assigned the same way as any other column. Nothing here fills it automatically on insert;
    ''' its value comes only from callers, the constructor or a dto.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
      Get
        If Not m_Creat_DT.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Date)(m_Creat_DT.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Date))

        If value.HasValue And Not m_Creat_DT.HasValue Then
          m_Creat_DT = value
          NotifyPropertyChanged("Creat_DT")
        ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
          m_Creat_DT = value
          NotifyPropertyChanged("Creat_DT")
        ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
          m_Creat_DT = value
          NotifyPropertyChanged("Creat_DT")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Empty strings behave as in Promo_Name_TX: clearing a value by assigning an empty string
    ''' stores the empty string and raises a notice, but assigning an empty string to a Nothing
    ''' field does neither.
    ''' </summary>
    Public Property Creat_BY() As String
      Get
        Return m_Creat_BY
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
          m_Creat_BY = value
          NotifyPropertyChanged("Creat_BY")
        ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
          m_Creat_BY = value
          NotifyPropertyChanged("Creat_BY")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
          m_Creat_BY = value
          NotifyPropertyChanged("Creat_BY")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Like Creat_DT, this is only stored here; no method in this class stamps it when other
    ''' columns change.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
      Get
        If Not m_Mod_DT.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Date)(m_Mod_DT.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Date))

        If value.HasValue And Not m_Mod_DT.HasValue Then
          m_Mod_DT = value
          NotifyPropertyChanged("Mod_DT")
        ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
          m_Mod_DT = value
          NotifyPropertyChanged("Mod_DT")
        ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
          m_Mod_DT = value
          NotifyPropertyChanged("Mod_DT")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Uses the same empty-means-Nothing rule as the other string columns.
    ''' </summary>
    Public Property Mod_BY() As String
      Get
        Return m_Mod_BY
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
          m_Mod_BY = value
          NotifyPropertyChanged("Mod_BY")
        ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
          m_Mod_BY = value
          NotifyPropertyChanged("Mod_BY")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
          m_Mod_BY = value
          NotifyPropertyChanged("Mod_BY")
        End If

      End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "Y". The setter accepts any string, so "y" counts as a different value and
    ''' is stored as given; nothing here limits the column to Y or N.
    ''' </summary>
    Public Property Activ_YN() As String
      Get
        Return m_Activ_YN
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
          m_Activ_YN = value
          NotifyPropertyChanged("Activ_YN")
        ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
          m_Activ_YN = value
          NotifyPropertyChanged("Activ_YN")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
          m_Activ_YN = value
          NotifyPropertyChanged("Activ_YN")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Decimal columns use the three-branch rule shown for Promo_ID, including numeric equality
    ''' that ignores trailing zeros.
    ''' </summary>
    Public Property Reg_Price_NR() As Nullable(Of Decimal)
      Get
        If Not m_Reg_Price_NR.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_Reg_Price_NR.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Decimal))

        If value.HasValue And Not m_Reg_Price_NR.HasValue Then
          m_Reg_Price_NR = value
          NotifyPropertyChanged("Reg_Price_NR")
        ElseIf m_Reg_Price_NR.HasValue And Not value.HasValue Then
          m_Reg_Price_NR = value
          NotifyPropertyChanged("Reg_Price_NR")
        ElseIf value.HasValue AndAlso m_Reg_Price_NR.HasValue AndAlso Not value.Equals(m_Reg_Price_NR) Then
          m_Reg_Price_NR = value
          NotifyPropertyChanged("Reg_Price_NR")
        End If

      End Set
    End Property

    ''' <summary>
    ''' No relation to Reg_Price_NR is enforced here; each price column is stored independently.
    ''' </summary>
    Public Property Promo_Price_NR() As Nullable(Of Decimal)
      Get
        If Not m_Promo_Price_NR.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_Promo_Price_NR.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Decimal))

        If value.HasValue And Not m_Promo_Price_NR.HasValue Then
          m_Promo_Price_NR = value
          NotifyPropertyChanged("Promo_Price_NR")
        ElseIf m_Promo_Price_NR.HasValue And Not value.HasValue Then
          m_Promo_Price_NR = value
          NotifyPropertyChanged("Promo_Price_NR")
        ElseIf value.HasValue AndAlso m_Promo_Price_NR.HasValue AndAlso Not value.Equals(m_Promo_Price_NR) Then
          m_Promo_Price_NR = value
          NotifyPropertyChanged("Promo_Price_NR")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Like the other price columns, it may stay Nothing; a new object has no value here because
    ''' LoadDefaults does not set it.
    ''' </summary>
    Public Property MixMatchPrice_NR() As Nullable(Of Decimal)
      Get
        If Not m_MixMatchPrice_NR.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_MixMatchPrice_NR.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Decimal))

        If value.HasValue And Not m_MixMatchPrice_NR.HasValue Then
          m_MixMatchPrice_NR = value
          NotifyPropertyChanged("MixMatchPrice_NR")
        ElseIf m_MixMatchPrice_NR.HasValue And Not value.HasValue Then
          m_MixMatchPrice_NR = value
          NotifyPropertyChanged("MixMatchPrice_NR")
        ElseIf value.HasValue AndAlso m_MixMatchPrice_NR.HasValue AndAlso Not value.Equals(m_MixMatchPrice_NR) Then
          m_MixMatchPrice_NR = value
          NotifyPropertyChanged("MixMatchPrice_NR")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Stored as a Nullable Decimal, so fractional quantities pass through unchanged.
    ''' </summary>
    Public Property Promo_Qty_NR() As Nullable(Of Decimal)
      Get
        If Not m_Promo_Qty_NR.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_Promo_Qty_NR.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Decimal))

        If value.HasValue And Not m_Promo_Qty_NR.HasValue Then
          m_Promo_Qty_NR = value
          NotifyPropertyChanged("Promo_Qty_NR")
        ElseIf m_Promo_Qty_NR.HasValue And Not value.HasValue Then
          m_Promo_Qty_NR = value
          NotifyPropertyChanged("Promo_Qty_NR")
        ElseIf value.HasValue AndAlso m_Promo_Qty_NR.HasValue AndAlso Not value.Equals(m_Promo_Qty_NR) Then
          m_Promo_Qty_NR = value
          NotifyPropertyChanged("Promo_Qty_NR")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Follows the same numeric equality rule as the other Decimal columns.
    ''' </summary>
    Public Property Promo_Split_Price_NR() As Nullable(Of Decimal)
      Get
        If Not m_Promo_Split_Price_NR.HasValue Then
          Return Nothing
        Else
          Return New Nullable(Of Decimal)(m_Promo_Split_Price_NR.Value)
        End If
      End Get
      Set(ByVal value As Nullable(Of Decimal))

        If value.HasValue And Not m_Promo_Split_Price_NR.HasValue Then
          m_Promo_Split_Price_NR = value
          NotifyPropertyChanged("Promo_Split_Price_NR")
        ElseIf m_Promo_Split_Price_NR.HasValue And Not value.HasValue Then
          m_Promo_Split_Price_NR = value
          NotifyPropertyChanged("Promo_Split_Price_NR")
        ElseIf value.HasValue AndAlso m_Promo_Split_Price_NR.HasValue AndAlso Not value.Equals(m_Promo_Split_Price_NR) Then
          m_Promo_Split_Price_NR = value
          NotifyPropertyChanged("Promo_Split_Price_NR")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Any string is accepted; the only check is the change test that controls storing and
    ''' notifying.
    ''' </summary>
    Public Property Promo_Tier_Type() As String
      Get
        Return m_Promo_Tier_Type
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Promo_Tier_Type) Then
          m_Promo_Tier_Type = value
          NotifyPropertyChanged("Promo_Tier_Type")
        ElseIf Not String.IsNullOrEmpty(m_Promo_Tier_Type) And String.IsNullOrEmpty(value) Then
          m_Promo_Tier_Type = value
          NotifyPropertyChanged("Promo_Tier_Type")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Promo_Tier_Type) AndAlso Not value.Equals(m_Promo_Tier_Type) Then
          m_Promo_Tier_Type = value
          NotifyPropertyChanged("Promo_Tier_Type")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Uses the same rule as the other string columns; LoadDefaults leaves it empty.
    ''' </summary>
    Public Property Promo_PriceChange_Type() As String
      Get
        Return m_Promo_PriceChange_Type
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Promo_PriceChange_Type) Then
          m_Promo_PriceChange_Type = value
          NotifyPropertyChanged("Promo_PriceChange_Type")
        ElseIf Not String.IsNullOrEmpty(m_Promo_PriceChange_Type) And String.IsNullOrEmpty(value) Then
          m_Promo_PriceChange_Type = value
          NotifyPropertyChanged("Promo_PriceChange_Type")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Promo_PriceChange_Type) AndAlso Not value.Equals(m_Promo_PriceChange_Type) Then
          m_Promo_PriceChange_Type = value
          NotifyPropertyChanged("Promo_PriceChange_Type")
        End If

      End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "N"; the comparison is case-sensitive, like the other Y/N columns.
    ''' </summary>
    Public Property Prompt_Before_Add_YN() As String
      Get
        Return m_Prompt_Before_Add_YN
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Prompt_Before_Add_YN) Then
          m_Prompt_Before_Add_YN = value
          NotifyPropertyChanged("Prompt_Before_Add_YN")
        ElseIf Not String.IsNullOrEmpty(m_Prompt_Before_Add_YN) And String.IsNullOrEmpty(value) Then
          m_Prompt_Before_Add_YN = value
          NotifyPropertyChanged("Prompt_Before_Add_YN")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Prompt_Before_Add_YN) AndAlso Not value.Equals(m_Prompt_Before_Add_YN) Then
          m_Prompt_Before_Add_YN = value
          NotifyPropertyChanged("Prompt_Before_Add_YN")
        End If

      End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "N". On a new object this takes the first branch, because the field starts
    ''' as Nothing.
    ''' </summary>
    Public Property Auto_Add_YN() As String
      Get
        Return m_Auto_Add_YN
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Auto_Add_YN) Then
          m_Auto_Add_YN = value
          NotifyPropertyChanged("Auto_Add_YN")
        ElseIf Not String.IsNullOrEmpty(m_Auto_Add_YN) And String.IsNullOrEmpty(value) Then
          m_Auto_Add_YN = value
          NotifyPropertyChanged("Auto_Add_YN")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Auto_Add_YN) AndAlso Not value.Equals(m_Auto_Add_YN) Then
          m_Auto_Add_YN = value
          NotifyPropertyChanged("Auto_Add_YN")
        End If

      End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "N", following the same three-branch rule.
    ''' </summary>
    Public Property Combination_YN() As String
      Get
        Return m_Combination_YN
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Combination_YN) Then
          m_Combination_YN = value
          NotifyPropertyChanged("Combination_YN")
        ElseIf Not String.IsNullOrEmpty(m_Combination_YN) And String.IsNullOrEmpty(value) Then
          m_Combination_YN = value
          NotifyPropertyChanged("Combination_YN")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Combination_YN) AndAlso Not value.Equals(m_Combination_YN) Then
          m_Combination_YN = value
          NotifyPropertyChanged("Combination_YN")
        End If

      End Set
    End Property

    ''' <summary>
    ''' LoadDefaults assigns a fixed code here; as with the other strings, an empty value cannot
    ''' replace a Nothing field and raises no notice.
    ''' </summary>
    Public Property Ref_Mix_Match_CD() As String
      Get
        Return m_Ref_Mix_Match_CD
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Mix_Match_CD) Then
          m_Ref_Mix_Match_CD = value
          NotifyPropertyChanged("Ref_Mix_Match_CD")
        ElseIf Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) And String.IsNullOrEmpty(value) Then
          m_Ref_Mix_Match_CD = value
          NotifyPropertyChanged("Ref_Mix_Match_CD")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Mix_Match_CD) AndAlso Not value.Equals(m_Ref_Mix_Match_CD) Then
          m_Ref_Mix_Match_CD = value
          NotifyPropertyChanged("Ref_Mix_Match_CD")
        End If

      End Set
    End Property

    ''' <summary>
    ''' LoadDefaults sets "N", following the same rule as the other Y/N flags.
    ''' </summary>
    Public Property Auto_Remove_YN() As String
      Get
        Return m_Auto_Remove_YN
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Auto_Remove_YN) Then
          m_Auto_Remove_YN = value
          NotifyPropertyChanged("Auto_Remove_YN")
        ElseIf Not String.IsNullOrEmpty(m_Auto_Remove_YN) And String.IsNullOrEmpty(value) Then
          m_Auto_Remove_YN = value
          NotifyPropertyChanged("Auto_Remove_YN")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Auto_Remove_YN) AndAlso Not value.Equals(m_Auto_Remove_YN) Then
          m_Auto_Remove_YN = value
          NotifyPropertyChanged("Auto_Remove_YN")
        End If

      End Set
    End Property

    ''' <summary>
    ''' Not given a value by LoadDefaults, so a new object keeps Nothing until it is set.
    ''' </summary>
    Public Property Promo_On_Hold_YN() As String
      Get
        Return m_Promo_On_Hold_YN
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Promo_On_Hold_YN) Then
          m_Promo_On_Hold_YN = value
          NotifyPropertyChanged("Promo_On_Hold_YN")
        ElseIf Not String.IsNullOrEmpty(m_Promo_On_Hold_YN) And String.IsNullOrEmpty(value) Then
          m_Promo_On_Hold_YN = value
          NotifyPropertyChanged("Promo_On_Hold_YN")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Promo_On_Hold_YN) AndAlso Not value.Equals(m_Promo_On_Hold_YN) Then
          m_Promo_On_Hold_YN = value
          NotifyPropertyChanged("Promo_On_Hold_YN")
        End If

      End Set
    End Property

    ''' <summary>
    ''' The last column. Its contents are stored as one string and are not split or parsed in this
    ''' class.
    ''' </summary>
    Public Property Price_Groups() As String
      Get
        Return m_Price_Groups
      End Get
      Set(ByVal value As String)

        If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Price_Groups) Then
          m_Price_Groups = value
          NotifyPropertyChanged("Price_Groups")
        ElseIf Not String.IsNullOrEmpty(m_Price_Groups) And String.IsNullOrEmpty(value) Then
          m_Price_Groups = value
          NotifyPropertyChanged("Price_Groups")
        ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Price_Groups) AndAlso Not value.Equals(m_Price_Groups) Then
          m_Price_Groups = value
          NotifyPropertyChanged("Price_Groups")
        End If

      End Set
    End Property

    ''' <summary>
    ''' The Original properties return the m_Org snapshot from the last AcceptChanges. They stay
    ''' Nothing until that first call, and editing the live properties does not change them.
    ''' </summary>
    Public ReadOnly Property OriginalPromo_ID() As Nullable(Of Decimal)
      Get
        Return m_OrgPromo_ID
      End Get
    End Property

    Public ReadOnly Property OriginalPromo_Name_TX() As String
      Get
        Return m_OrgPromo_Name_TX
      End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
      Get
        Return m_OrgStore_ID
      End Get
    End Property

    Public ReadOnly Property OriginalStart_DT() As Nullable(Of Date)
      Get
        Return m_OrgStart_DT
      End Get
    End Property

    Public ReadOnly Property OriginalEnd_DT() As Nullable(Of Date)
      Get
        Return m_OrgEnd_DT
      End Get
    End Property

    Public ReadOnly Property OriginalPromo_Type() As String
      Get
        Return m_OrgPromo_Type
      End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of Date)
      Get
        Return m_OrgCreat_DT
      End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
      Get
        Return m_OrgCreat_BY
      End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As Nullable(Of Date)
      Get
        Return m_OrgMod_DT
      End Get
    End Property

    Public ReadOnly Property OriginalMod_BY() As String
      Get
        Return m_OrgMod_BY
      End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
      Get
        Return m_OrgActiv_YN
      End Get
    End Property

    Public ReadOnly Property OriginalReg_Price_NR() As Nullable(Of Decimal)
      Get
        Return m_OrgReg_Price_NR
      End Get
    End Property

    Public ReadOnly Property OriginalPromo_Price_NR() As Nullable(Of Decimal)
      Get
        Return m_OrgPromo_Price_NR
      End Get
    End Property

    Public ReadOnly Property OriginalMixMatchPrice_NR() As Nullable(Of Decimal)
      Get
        Return m_OrgMixMatchPrice_NR
      End Get
    End Property

    Public ReadOnly Property OriginalPromo_Qty_NR() As Nullable(Of Decimal)
      Get
        Return m_OrgPromo_Qty_NR
      End Get
    End Property

    Public ReadOnly Property OriginalPromo_Split_Price_NR() As Nullable(Of Decimal)
      Get
        Return m_OrgPromo_Split_Price_NR
      End Get
    End Property

    Public ReadOnly Property OriginalPromo_Tier_Type() As String
      Get
        Return m_OrgPromo_Tier_Type
      End Get
    End Property

    Public ReadOnly Property OriginalPromo_PriceChange_Type() As String
      Get
        Return m_OrgPromo_PriceChange_Type
      End Get
    End Property

    Public ReadOnly Property OriginalPrompt_Before_Add_YN() As String
      Get
        Return m_OrgPrompt_Before_Add_YN
      End Get
    End Property

    Public ReadOnly Property OriginalAuto_Add_YN() As String
      Get
        Return m_OrgAuto_Add_YN
      End Get
    End Property

    Public ReadOnly Property OriginalCombination_YN() As String
      Get
        Return m_OrgCombination_YN
      End Get
    End Property

    Public ReadOnly Property OriginalRef_Mix_Match_CD() As String
      Get
        Return m_OrgRef_Mix_Match_CD
      End Get
    End Property

    Public ReadOnly Property OriginalAuto_Remove_YN() As String
      Get
        Return m_OrgAuto_Remove_YN
      End Get
    End Property

    Public ReadOnly Property OriginalPromo_On_Hold_YN() As String
      Get
        Return m_OrgPromo_On_Hold_YN
      End Get
    End Property

    Public ReadOnly Property OriginalPrice_Groups() As String
      Get
        Return m_OrgPrice_Groups
      End Get
    End Property

    ''' <summary>
    ''' Boxes the Nullable key, so an object without an ID returns Nothing here rather than a boxed
    ''' empty Nullable.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
      Get
        Return Promo_ID
      End Get
    End Property

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPromo)
      LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' Pass False for Accept to keep the previous Original values, so the loaded values show as
    ''' changes against them. A dto of Nothing fails at the first member access.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoPromo, Accept As Boolean)
      ' Loading is bracketed by StartDataLoad and EndDataLoad, and all scalar columns are assigned
      ' between those two calls.
      StartDataLoad()
      ' Stored before the child merge at the end, which reads this dto's child array through
      ' m_Dto.
      m_Dto = dto
      DtoGUID = dto.DtoGUID
      IsDeleted = dto.IsDeleted
      ' Goes through the setter, so a dto field holding an empty string does not replace a Nothing
      ' field, and an unchanged value raises no notice.
      Promo_ID = dto.Promo_ID
      Promo_Name_TX = dto.Promo_Name_TX
      Store_ID = dto.Store_ID
      Start_DT = dto.Start_DT
      End_DT = dto.End_DT
      Promo_Type = dto.Promo_Type
      Creat_DT = dto.Creat_DT
      Creat_BY = dto.Creat_BY
      Mod_DT = dto.Mod_DT
      Mod_BY = dto.Mod_BY
      Activ_YN = dto.Activ_YN
      Reg_Price_NR = dto.Reg_Price_NR
      Promo_Price_NR = dto.Promo_Price_NR
      MixMatchPrice_NR = dto.MixMatchPrice_NR
      Promo_Qty_NR = dto.Promo_Qty_NR
      Promo_Split_Price_NR = dto.Promo_Split_Price_NR
      Promo_Tier_Type = dto.Promo_Tier_Type
      Promo_PriceChange_Type = dto.Promo_PriceChange_Type
      Prompt_Before_Add_YN = dto.Prompt_Before_Add_YN
      Auto_Add_YN = dto.Auto_Add_YN
      Combination_YN = dto.Combination_YN
      Ref_Mix_Match_CD = dto.Ref_Mix_Match_CD
      Auto_Remove_YN = dto.Auto_Remove_YN
      Promo_On_Hold_YN = dto.Promo_On_Hold_YN
      Price_Groups = dto.Price_Groups
      EndDataLoad()
      ' AcceptChanges runs after EndDataLoad, so the Original snapshot holds the values just
      ' loaded, after the setter rules were applied.
      If Accept Then AcceptChanges()
      ' Children are merged last, after the optional AcceptChanges call on this object.
      LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new dto on every call and replaces m_Dto with it, so a dto kept from
    ''' LoadDataFromDto is no longer referenced here afterwards.
    ''' </summary>
    Public Function GetDto() As dtoPromo
      m_Dto = New dtoPromo
      m_Dto.DtoGUID = DtoGUID
      m_Dto.IsDeleted = IsDeleted
      ' At most one flag is set. An inserted object is marked only IsInserted even if it also has
      ' changes, and an unchanged object gets neither flag.
      If IsInserted Then
        m_Dto.IsInserted = True
      ElseIf HasChanges Then
        m_Dto.HasChanges = True
      End If
      m_Dto.Promo_ID = Promo_ID
      m_Dto.Promo_Name_TX = Promo_Name_TX
      m_Dto.Store_ID = Store_ID
      m_Dto.Start_DT = Start_DT
      m_Dto.End_DT = End_DT
      m_Dto.Promo_Type = Promo_Type
      m_Dto.Creat_DT = Creat_DT
      m_Dto.Creat_BY = Creat_BY
      m_Dto.Mod_DT = Mod_DT
      m_Dto.Mod_BY = Mod_BY
      m_Dto.Activ_YN = Activ_YN
      m_Dto.Reg_Price_NR = Reg_Price_NR
      m_Dto.Promo_Price_NR = Promo_Price_NR
      m_Dto.MixMatchPrice_NR = MixMatchPrice_NR
      m_Dto.Promo_Qty_NR = Promo_Qty_NR
      m_Dto.Promo_Split_Price_NR = Promo_Split_Price_NR
      m_Dto.Promo_Tier_Type = Promo_Tier_Type
      m_Dto.Promo_PriceChange_Type = Promo_PriceChange_Type
      m_Dto.Prompt_Before_Add_YN = Prompt_Before_Add_YN
      m_Dto.Auto_Add_YN = Auto_Add_YN
      m_Dto.Combination_YN = Combination_YN
      m_Dto.Ref_Mix_Match_CD = Ref_Mix_Match_CD
      m_Dto.Auto_Remove_YN = Auto_Remove_YN
      m_Dto.Promo_On_Hold_YN = Promo_On_Hold_YN
      m_Dto.Price_Groups = Price_Groups
      ' Must come after m_Dto is created, because GetChildDtos writes the child array into it.
      GetChildDtos()
      Return m_Dto
    End Function

    ''' <summary>
    ''' Copies the scalar columns only. The clone gets a new DtoGUID and its own empty PromoItems
    ''' from its constructor; child items, IsDeleted, ParentList and the Old and Org snapshots are
    ''' not copied.
    ''' </summary>
    Public Function GetClone() As Promo
      Dim np As New Promo
      With np
        .DtoGUID = Guid.NewGuid
        ' Copies the key as is, so the clone and the source share the same Promo_ID unless the
        ' caller changes it.
        .Promo_ID = Promo_ID
        .Promo_Name_TX = Promo_Name_TX
        .Store_ID = Store_ID
        .Start_DT = Start_DT
        .End_DT = End_DT
        .Promo_Type = Promo_Type
        .Creat_DT = Creat_DT
        .Creat_BY = Creat_BY
        .Mod_DT = Mod_DT
        .Mod_BY = Mod_BY
        .Activ_YN = Activ_YN
        .Reg_Price_NR = Reg_Price_NR
        .Promo_Price_NR = Promo_Price_NR
        .MixMatchPrice_NR = MixMatchPrice_NR
        .Promo_Qty_NR = Promo_Qty_NR
        .Promo_Split_Price_NR = Promo_Split_Price_NR
        .Promo_Tier_Type = Promo_Tier_Type
        .Promo_PriceChange_Type = Promo_PriceChange_Type
        .Prompt_Before_Add_YN = Prompt_Before_Add_YN
        .Auto_Add_YN = Auto_Add_YN
        .Combination_YN = Combination_YN
        .Ref_Mix_Match_CD = Ref_Mix_Match_CD
        .Auto_Remove_YN = Auto_Remove_YN
        .Promo_On_Hold_YN = Promo_On_Hold_YN
        .Price_Groups = Price_Groups
      End With
      ' Every copy went through the setters on a fresh object, so a notice was raised for each
      ' column that had a value and none for empty ones.
      Return np
    End Function

  End Class
