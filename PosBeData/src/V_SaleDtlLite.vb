' Holds one editable record of seven nullable values and moves it to and from a
' PosCommon.dtoV_SaleDtlLite object. Each value lives in three sets of fields: current values, a
' snapshot taken by BeginEdit for CancelEdit to restore, and accepted originals written by
' AcceptChanges and exposed through the Original properties. LoadDataFromDto fills the current
' values through the property setters, then by default accepts them. GetDto goes the other way,
' building a fresh transfer object with insert and change flags. Setters raise a notification only
' when the stored value really changes.
Imports GalriVik

Partial Public Class V_SaleDtlLite
    Inherits BaseBizDataObject

    ''' <summary>
    ''' Identity of the transfer object this instance pairs with; GetDto copies it out, and GetClone
    ''' gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last transfer object loaded or built; GetDto replaces it on every call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_SaleDtlLite


    ''' <summary>
    ''' Current values, read and written by the public properties.
    ''' </summary>
    Private m_Sale_Dtl_ID As Decimal?
    Private m_Sale_ID As Decimal?
    Private m_Dept_ID As Decimal?
    Private m_Trans_DT As DateTime?
    Private m_Ext_Price_NR As Decimal?
    Private m_Store_ID As Decimal?
    Private m_Mod_DT As DateTime?

    ''' <summary>
    ''' Snapshot for CancelEdit, written only by the first BeginEdit of an edit.
    ''' </summary>
    Private m_OldSale_Dtl_ID As Decimal?
    Private m_OldSale_ID As Decimal?
    Private m_OldDept_ID As Decimal?
    Private m_OldTrans_DT As DateTime?
    Private m_OldExt_Price_NR As Decimal?
    Private m_OldStore_ID As Decimal?
    Private m_OldMod_DT As DateTime?

    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop an unsaved
    ''' new object.
    ''' </summary>
    Friend m_ParentList As V_SaleDtlLiteCollection

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no change notifications are raised and LoadNew is not
    ''' called. The Original values and DtoGUID stay unset until AcceptChanges or a load.
    ''' </summary>
    Public Sub New(ByVal nSale_Dtl_ID As Decimal?, ByVal nSale_ID As Decimal?, ByVal nDept_ID As Decimal?, ByVal nTrans_DT As DateTime?, ByVal nExt_Price_NR As Decimal?, ByVal nStore_ID As Decimal?, ByVal nMod_DT As DateTime?)
        m_Sale_Dtl_ID = nSale_Dtl_ID
        m_Sale_ID = nSale_ID
        m_Dept_ID = nDept_ID
        m_Trans_DT = nTrans_DT
        m_Ext_Price_NR = nExt_Price_NR
        m_Store_ID = nStore_ID
        m_Mod_DT = nMod_DT
    End Sub

    Public Property ParentList As V_SaleDtlLiteCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_SaleDtlLiteCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Accepted values, read back through the Original properties.
    ''' </summary>
    Private m_OrgSale_Dtl_ID As Decimal?
    Private m_OrgSale_ID As Decimal?
    Private m_OrgDept_ID As Decimal?
    Private m_OrgTrans_DT As DateTime?
    Private m_OrgExt_Price_NR As Decimal?
    Private m_OrgStore_ID As Decimal?
    Private m_OrgMod_DT As DateTime?

    ''' <summary>
    ''' Snapshots the current values as originals before the base class runs its own accept step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgSale_Dtl_ID = m_Sale_Dtl_ID
        m_OrgSale_ID = m_Sale_ID
        m_OrgDept_ID = m_Dept_ID
        m_OrgTrans_DT = m_Trans_DT
        m_OrgExt_Price_NR = m_Ext_Price_NR
        m_OrgStore_ID = m_Store_ID
        m_OrgMod_DT = m_Mod_DT

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Nested calls keep the first snapshot, so CancelEdit returns to the state at the start of the
    ''' outermost edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldSale_Dtl_ID = m_Sale_Dtl_ID
            m_OldSale_ID = m_Sale_ID
            m_OldDept_ID = m_Dept_ID
            m_OldTrans_DT = m_Trans_DT
            m_OldExt_Price_NR = m_Ext_Price_NR
            m_OldStore_ID = m_Store_ID
            m_OldMod_DT = m_Mod_DT
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only while an edit is open.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Sale_Dtl_ID = m_OldSale_Dtl_ID
            m_Sale_ID = m_OldSale_ID
            m_Dept_ID = m_OldDept_ID
            m_Trans_DT = m_OldTrans_DT
            m_Ext_Price_NR = m_OldExt_Price_NR
            m_Store_ID = m_OldStore_ID
            m_Mod_DT = m_OldMod_DT

        End If

        ' A new object attached to a list is removed from it even when no edit was open.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As System.Guid)
            m_DtoGUID = value
        End Set
    End Property


    ''' <summary>
    ''' The three branches cover null to value, value to null, and value to a different value. Both
    ''' null or equal values change nothing and raise no notification. Example: stored 5, set 7
    ''' notifies; set Nothing notifies; set 5 again does nothing.
    ''' </summary>
    Public Property Sale_Dtl_ID As Decimal?
        Get
            Return m_Sale_Dtl_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Sale_Dtl_ID.HasValue Then
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf Not value.HasValue And m_Sale_Dtl_ID.HasValue Then
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            ElseIf value.HasValue AndAlso m_Sale_Dtl_ID.HasValue AndAlso Not value.Equals(m_Sale_Dtl_ID) Then
                m_Sale_Dtl_ID = value
                NotifyPropertyChanged("Sale_Dtl_ID")
            End If
        End Set
    End Property


    Public Property Sale_ID As Decimal?
        Get
            Return m_Sale_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Sale_ID.HasValue Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Not value.HasValue And m_Sale_ID.HasValue Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not value.Equals(m_Sale_ID) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property


    Public Property Dept_ID As Decimal?
        Get
            Return m_Dept_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf Not value.HasValue And m_Dept_ID.HasValue Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property


    Public Property Trans_DT As DateTime?
        Get
            Return m_Trans_DT
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_Trans_DT.HasValue Then
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Not value.HasValue And m_Trans_DT.HasValue Then
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            ElseIf value.HasValue AndAlso m_Trans_DT.HasValue AndAlso Not value.Equals(m_Trans_DT) Then
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property


    Public Property Ext_Price_NR As Decimal?
        Get
            Return m_Ext_Price_NR
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Ext_Price_NR.HasValue Then
                m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf Not value.HasValue And m_Ext_Price_NR.HasValue Then
                m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            ElseIf value.HasValue AndAlso m_Ext_Price_NR.HasValue AndAlso Not value.Equals(m_Ext_Price_NR) Then
                m_Ext_Price_NR = value
                NotifyPropertyChanged("Ext_Price_NR")
            End If
        End Set
    End Property


    Public Property Store_ID As Decimal?
        Get
            Return m_Store_ID
        End Get
        Set(ByVal value As Decimal?)
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf Not value.HasValue And m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property


    Public Property Mod_DT As DateTime?
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal value As DateTime?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Not value.HasValue And m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property


    Public ReadOnly Property OriginalSale_Dtl_ID As Decimal?
        Get
            Return m_OrgSale_Dtl_ID
        End Get
    End Property


    Public ReadOnly Property OriginalSale_ID As Decimal?
        Get
            Return m_OrgSale_ID
        End Get
    End Property


    Public ReadOnly Property OriginalDept_ID As Decimal?
        Get
            Return m_OrgDept_ID
        End Get
    End Property


    Public ReadOnly Property OriginalTrans_DT As DateTime?
        Get
            Return m_OrgTrans_DT
        End Get
    End Property


    Public ReadOnly Property OriginalExt_Price_NR As Decimal?
        Get
            Return m_OrgExt_Price_NR
        End Get
    End Property


    Public ReadOnly Property OriginalStore_ID As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property


    Public ReadOnly Property OriginalMod_DT As DateTime?
        Get
            Return m_OrgMod_DT
        End Get
    End Property


    ''' <summary>
    ''' Boxes Sale_Dtl_ID, so the key is Nothing until that value is set.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Sale_Dtl_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and accepts in one step, so the loaded values become the originals.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SaleDtlLite)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Values pass through the property setters, so only fields that really differ raise
    ''' notifications. With Accept set to False, the originals keep their earlier values, and the
    ''' Original properties can still show what the load changed.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_SaleDtlLite, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' Copies the deleted mark before the field values.
        Me.IsDeleted = dto.IsDeleted


        Me.Sale_Dtl_ID = dto.Sale_Dtl_ID
        Me.Sale_ID = dto.Sale_ID
        Me.Dept_ID = dto.Dept_ID
        Me.Trans_DT = dto.Trans_DT
        Me.Ext_Price_NR = dto.Ext_Price_NR
        Me.Store_ID = dto.Store_ID
        Me.Mod_DT = dto.Mod_DT

        EndDataLoad()
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after the optional accept, so child loading sees the accepted state.
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new transfer object on each call instead of reusing the loaded one.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_SaleDtlLite

        m_Dto = New PosCommon.dtoV_SaleDtlLite
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted

        ' At most one flag is set, and insertion wins. Example: an inserted object that was also
        ' edited reports IsInserted True and leaves HasChanges at its default.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If


        m_Dto.Sale_Dtl_ID = Sale_Dtl_ID
        m_Dto.Sale_ID = Sale_ID
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Trans_DT = Trans_DT
        m_Dto.Ext_Price_NR = Ext_Price_NR
        m_Dto.Store_ID = Store_ID
        m_Dto.Mod_DT = Mod_DT
        ' Runs after the fields are copied, with m_Dto already pointing at the new object.
        GetChildDtos()

        Return m_Dto

    End Function


    ''' <summary>
    ''' The copy gets a new GUID and the seven current values through its setters. Its deleted mark,
    ''' originals and ParentList are not copied; the parameterless constructor runs LoadNew for it.
    ''' </summary>
    Public Function GetClone() As V_SaleDtlLite
        Return New V_SaleDtlLite With
            {
                .DtoGUID = System.Guid.NewGuid,
                .Sale_Dtl_ID = Sale_Dtl_ID,
                .Sale_ID = Sale_ID,
                .Dept_ID = Dept_ID,
                .Trans_DT = Trans_DT,
                .Ext_Price_NR = Ext_Price_NR,
                .Store_ID = Store_ID,
                .Mod_DT = Mod_DT
           }
    End Function


End Class
