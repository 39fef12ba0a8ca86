' Holds a record of twelve nullable values as an editable business object that keeps three copies
' of each: the current fields that the properties read and write, an edit snapshot that BeginEdit
' takes and CancelEdit restores, and an accepted baseline that AcceptChanges sets and the Original
' properties expose. Data comes in from a dtoV_AppliedPymts through LoadDataFromDto. That method
' passes each value through the property setters between StartDataLoad and EndDataLoad, then by
' default accepts the result as the baseline. GetDto works the other way: it builds a fresh dto
' from the current values and marks it as inserted or changed. Each data-field setter stores a
' value and calls NotifyPropertyChanged only when the value really changes, and it treats null and
' empty strings as equal.
Imports PosCommon
Imports GalriVik

Public Class V_AppliedPymts
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity carried to and from the dto by LoadDataFromDto and GetDto. GetClone gives the copy
    ''' a new Guid instead of this one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ' Reference to Dto for Child objects
    Private m_Dto As dtoV_AppliedPymts

    ''' <summary>
    ''' Current values. The property setters write these, and GetDto and GetClone read them.
    ''' </summary>
    Private m_Sale_ID As Decimal?
    Private m_Unit_Price_NR As Decimal?
    Private m_Ref_Sale_Dtl_CD As String
    Private m_Creat_BY As String
    Private m_Creat_DT As Date?
    Private m_Mod_By As String
    Private m_Mod_Dt As Date?
    Private m_Activ_YN As String
    Private m_Store_ID As Decimal?
    Private m_Ext_Price_NR As Decimal?
    Private m_Trans_DT As Date?
    Private m_Cust_ID As Decimal?

    ''' <summary>
    ''' Edit snapshot, filled by BeginEdit and copied back by CancelEdit. It only holds meaningful
    ''' data while m_Editing is True.
    ''' </summary>
    Private m_OldSale_ID As Decimal?
    Private m_OldUnit_Price_NR As Decimal?
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As Date?
    Private m_OldMod_By As String
    Private m_OldMod_Dt As Date?
    Private m_OldActiv_YN As String
    Private m_OldStore_ID As Decimal?
    Private m_OldExt_Price_NR As Decimal?
    Private m_OldTrans_DT As Date?
    Private m_OldCust_ID As Decimal?

    ''' <summary>
    ''' Accepted baseline. Only AcceptChanges writes these, and only the Original properties read
    ''' them.
    ''' </summary>
    Private m_OrgSale_ID As Decimal?
    Private m_OrgUnit_Price_NR As Decimal?
    Private m_OrgRef_Sale_Dtl_CD As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As Date?
    Private m_OrgMod_By As String
    Private m_OrgMod_Dt As Date?
    Private m_OrgActiv_YN As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgExt_Price_NR As Decimal?
    Private m_OrgTrans_DT As Date?
    Private m_OrgCust_ID As Decimal?

    ''' <summary>
    ''' CancelEdit reads this list to remove an unsaved new object. The ParentList property reads
    ''' and writes the same field.
    ''' </summary>
    Friend m_ParentList As V_AppliedPymtsCollection

    ''' <summary>
    ''' GetClone creates its copies through this constructor, so LoadNew also runs for every clone.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly rather than through the setters, so no change notifications fire
    ''' and LoadNew is not called. The edit snapshot and the Original values stay Nothing until
    ''' BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(
                  ByVal nSale_ID As Decimal?,
                  ByVal nUnit_Price_NR As Decimal?,
                  ByVal nRef_Sale_Dtl_CD As String,
                  ByVal nCreat_BY As String,
                  ByVal nCreat_DT As Date?,
                  ByVal nMod_By As String,
                  ByVal nMod_Dt As Date?,
                  ByVal nActiv_YN As String,
                  ByVal nStore_ID As Decimal?,
                  ByVal nExt_Price_NR As Decimal?,
                  ByVal nTrans_DT As Date?,
                  ByVal nCust_ID As Decimal?
                )
        m_Sale_ID = nSale_ID
        m_Unit_Price_NR = nUnit_Price_NR
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_By = nMod_By
        m_Mod_Dt = nMod_Dt
        m_Activ_YN = nActiv_YN
        m_Store_ID = nStore_ID
        m_Ext_Price_NR = nExt_Price_NR
        m_Trans_DT = nTrans_DT
        m_Cust_ID = nCust_ID
    End Sub

    Public Property ParentList As V_AppliedPymtsCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_AppliedPymtsCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current value into the baseline before the base class runs. For example, if
    ''' Store_ID was loaded as 3 and later set to 4, OriginalStore_ID reports 3 until this runs and
    ''' 4 afterwards.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgSale_ID = m_Sale_ID
        m_OrgUnit_Price_NR = m_Unit_Price_NR
        m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_By = m_Mod_By
        m_OrgMod_Dt = m_Mod_Dt
        m_OrgActiv_YN = m_Activ_YN
        m_OrgStore_ID = m_Store_ID
        m_OrgExt_Price_NR = m_Ext_Price_NR
        m_OrgTrans_DT = m_Trans_DT
        m_OrgCust_ID = m_Cust_ID
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' Takes the snapshot only on the first call. Repeated BeginEdit calls keep that first
        ' snapshot, so CancelEdit always returns to the state before editing began.
        If Not m_Editing Then
            m_OldSale_ID = m_Sale_ID
            m_OldUnit_Price_NR = m_Unit_Price_NR
            m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_By = m_Mod_By
            m_OldMod_Dt = m_Mod_Dt
            m_OldActiv_YN = m_Activ_YN
            m_OldStore_ID = m_Store_ID
            m_OldExt_Price_NR = m_Ext_Price_NR
            m_OldTrans_DT = m_Trans_DT
            m_OldCust_ID = m_Cust_ID
        End If

        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Restores by assigning the fields directly, which bypasses the setters, so no
        ' NotifyPropertyChanged is raised for the reverted values.
        If m_Editing Then
            m_Sale_ID = m_OldSale_ID
            m_Unit_Price_NR = m_OldUnit_Price_NR
            m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_By = m_OldMod_By
            m_Mod_Dt = m_OldMod_Dt
            m_Activ_YN = m_OldActiv_YN
            m_Store_ID = m_OldStore_ID
            m_Ext_Price_NR = m_OldExt_Price_NR
            m_Trans_DT = m_OldTrans_DT
            m_Cust_ID = m_OldCust_ID
        End If
        ' Runs whether or not an edit was in progress. A new object that belongs to a list is
        ' taken out of it through Remove, and one with no parent list is left as it is.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Sale_ID() As Decimal?
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal Value As Decimal?)
            ' Three branches cover null to value, value to null, and value to a different value.
            ' Two Nothings, or two equal values, fall through and change nothing. Decimal equality
            ' ignores scale, so setting 5.0 over a stored 5.00 neither notifies nor replaces the
            ' stored 5.00.
            If Value.HasValue And Not m_Sale_ID.HasValue Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Not Value.HasValue And m_Sale_ID.HasValue Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Not Value Is Nothing AndAlso
               Not m_Sale_ID Is Nothing AndAlso
               Not Value.Equals(m_Sale_ID) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property

    Public Property Unit_Price_NR() As Decimal?
        Get
            Return m_Unit_Price_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Unit_Price_NR.HasValue Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf Not Value.HasValue And m_Unit_Price_NR.HasValue Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            ElseIf Not Value Is Nothing AndAlso
               Not m_Unit_Price_NR Is Nothing AndAlso
               Not Value.Equals(m_Unit_Price_NR) Then
                m_Unit_Price_NR = Value
                NotifyPropertyChanged("Unit_Price_NR")
            End If
        End Set
    End Property

    Public Property Ref_Sale_Dtl_CD() As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal Value As String)
            ' Nothing and "" both count as empty, so setting "" over a stored Nothing matches no
            ' branch and the field stays Nothing. Equals is ordinal and case-sensitive, so "y"
            ' over "Y" is stored and notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
               Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) AndAlso
               Not Value.Equals(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = Value
                NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
               Not String.IsNullOrEmpty(m_Creat_BY) AndAlso
               Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property

    Public Property Creat_DT() As Date?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Date?)
            ' Follows the same null and equality rules as the Decimal setters. Assigning the same
            ' date again is ignored.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not Value.HasValue And m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not Value Is Nothing AndAlso
               Not m_Creat_DT Is Nothing AndAlso
               Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Public Property Mod_By() As String
        Get
            Return m_Mod_By
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_By) Then
                m_Mod_By = Value
                NotifyPropertyChanged("Mod_By")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_By) Then
                m_Mod_By = Value
                NotifyPropertyChanged("Mod_By")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
               Not String.IsNullOrEmpty(m_Mod_By) AndAlso
               Not Value.Equals(m_Mod_By) Then
                m_Mod_By = Value
                NotifyPropertyChanged("Mod_By")
            End If
        End Set
    End Property

    Public Property Mod_Dt() As Date?
        Get
            Return m_Mod_Dt
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And Not m_Mod_Dt.HasValue Then
                m_Mod_Dt = Value
                NotifyPropertyChanged("Mod_Dt")
            ElseIf Not Value.HasValue And m_Mod_Dt.HasValue Then
                m_Mod_Dt = Value
                NotifyPropertyChanged("Mod_Dt")
            ElseIf Not Value Is Nothing AndAlso
               Not m_Mod_Dt Is Nothing AndAlso
               Not Value.Equals(m_Mod_Dt) Then
                m_Mod_Dt = Value
                NotifyPropertyChanged("Mod_Dt")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted. The setter applies only the empty-and-equality change test and
    ''' checks nothing about the content.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso
               Not String.IsNullOrEmpty(m_Activ_YN) AndAlso
               Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Public Property Store_ID() As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not Value.HasValue And m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not Value Is Nothing AndAlso
               Not m_Store_ID Is Nothing AndAlso
               Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property Ext_Price_NR() As Decimal?
        Get
            Return m_Ext_Price_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Ext_Price_NR.HasValue Then
                m_Ext_Price_NR = Value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf Not Value.HasValue And m_Ext_Price_NR.HasValue Then
                m_Ext_Price_NR = Value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf Not Value Is Nothing AndAlso
               Not m_Ext_Price_NR Is Nothing AndAlso
               Not Value.Equals(m_Ext_Price_NR) Then
                m_Ext_Price_NR = Value
                NotifyPropertyChanged("Ext_Price_NR")
            End If
        End Set
    End Property

    Public Property Trans_DT() As Date?
        Get
            Return m_Trans_DT
        End Get
        Set(ByVal Value As Date?)
            If Value.HasValue And Not m_Trans_DT.HasValue Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Not Value.HasValue And m_Trans_DT.HasValue Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Not Value Is Nothing AndAlso
               Not m_Trans_DT Is Nothing AndAlso
               Not Value.Equals(m_Trans_DT) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Last of the twelve setters. Like the others, it only notifies when the stored value actually
    ''' moves.
    ''' </summary>
    Public Property Cust_ID() As Decimal?
        Get
            Return m_Cust_ID
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Cust_ID.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Not Value.HasValue And m_Cust_ID.HasValue Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            ElseIf Not Value Is Nothing AndAlso
               Not m_Cust_ID Is Nothing AndAlso
               Not Value.Equals(m_Cust_ID) Then
                m_Cust_ID = Value
                NotifyPropertyChanged("Cust_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties report the baseline from the most recent AcceptChanges. Edits made
    ''' since then, and edits rolled back by CancelEdit, never show here.
    ''' </summary>
    Public ReadOnly Property OriginalSale_ID() As Decimal?
        Get
            Return m_OrgSale_ID
        End Get
    End Property

    Public ReadOnly Property OriginalUnit_Price_NR() As Decimal?
        Get
            Return m_OrgUnit_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Sale_Dtl_CD() As String
        Get
            Return m_OrgRef_Sale_Dtl_CD
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As Date?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalMod_By() As String
        Get
            Return m_OrgMod_By
        End Get
    End Property

    Public ReadOnly Property OriginalMod_Dt() As Date?
        Get
            Return m_OrgMod_Dt
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalExt_Price_NR() As Decimal?
        Get
            Return m_OrgExt_Price_NR
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_DT() As Date?
        Get
            Return m_OrgTrans_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCust_ID() As Decimal?
        Get
            Return m_OrgCust_ID
        End Get
    End Property


    ''' <summary>
    ''' Returns Nothing for every instance, so no key value is available through PkId.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

    ' Load Data into the object from the Dto
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AppliedPymts)
        ' Always accepts the loaded values as the new baseline.
        LoadDataFromDto(dto, True)
    End Sub

    ' Load Data into the object from the Dto
    Public Sub LoadDataFromDto(ByVal dto As dtoV_AppliedPymts, ByVal Accept As Boolean)
        ' dto must not be Nothing, because the first member read on it would throw after
        ' StartDataLoad has run and before EndDataLoad is reached. Values pass through the
        ' setters, so the change test applies. For example, a dto Cust_ID of 7 over a stored 7
        ' raises nothing, and a dto Ref_Sale_Dtl_CD of "" over a stored Nothing keeps Nothing.
        StartDataLoad()

        ' Save reference to Dto
        m_Dto = dto
        ' Copy data from Dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted and DtoGUID are copied along with the data fields, so a deleted dto produces a
        ' deleted object.
        Me.IsDeleted = dto.IsDeleted
        Me.Sale_ID = dto.Sale_ID
        Me.Unit_Price_NR = dto.Unit_Price_NR
        Me.Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_By = dto.Mod_By
        Me.Mod_Dt = dto.Mod_Dt
        Me.Activ_YN = dto.Activ_YN
        Me.Store_ID = dto.Store_ID
        Me.Ext_Price_NR = dto.Ext_Price_NR
        Me.Trans_DT = dto.Trans_DT
        Me.Cust_ID = dto.Cust_ID

        ' Closes the load bracket before any acceptance, so AcceptChanges runs outside the
        ' data-load state.
        EndDataLoad()

        ' With Accept False the baseline keeps its earlier values. The Original properties then
        ' still describe the state before this load, while the current fields hold the dto values.
        If Accept Then
            AcceptChanges()
        End If

        ' Runs last, after the current and baseline values are settled and m_Dto points at the dto
        ' just loaded.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_AppliedPymts
        ' Every call builds a new dto and replaces m_Dto. A dto returned earlier is not updated by
        ' later changes to this object.
        m_Dto = New dtoV_AppliedPymts
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence: an inserted object's dto gets IsInserted but not
        ' HasChanges, even if it was edited. Both flags are only ever set to True here, so
        ' otherwise they keep the dto's own defaults.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Unit_Price_NR = Me.Unit_Price_NR
        m_Dto.Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_By = Me.Mod_By
        m_Dto.Mod_Dt = Me.Mod_Dt
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Ext_Price_NR = Me.Ext_Price_NR
        m_Dto.Trans_DT = Me.Trans_DT
        m_Dto.Cust_ID = Me.Cust_ID

        ' Runs after all field values are copied and while m_Dto refers to the dto being returned.
        GetChildDtos()
        Return m_Dto
    End Function

    Public Function GetClone() As V_AppliedPymts
        ' The clone is built through the parameterless constructor and the property setters, so it
        ' gets change notifications for each non-empty value and a fresh DtoGUID. IsDeleted,
        ' ParentList, the insert and change flags, and the baseline values are not copied from
        ' this object.
        Return New V_AppliedPymts() With {
            .DtoGUID = Guid.NewGuid,
            .Sale_ID = Me.Sale_ID,
            .Unit_Price_NR = Me.Unit_Price_NR,
            .Ref_Sale_Dtl_CD = Me.Ref_Sale_Dtl_CD,
            .Creat_BY = Me.Creat_BY,
            .Creat_DT = Me.Creat_DT,
            .Mod_By = Me.Mod_By,
            .Mod_Dt = Me.Mod_Dt,
            .Activ_YN = Me.Activ_YN,
            .Store_ID = Me.Store_ID,
            .Ext_Price_NR = Me.Ext_Price_NR,
            .Trans_DT = Me.Trans_DT,
            .Cust_ID = Me.Cust_ID
        }
    End Function

End Class
