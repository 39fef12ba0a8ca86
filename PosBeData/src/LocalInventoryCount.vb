' Holds one inventory-count record of eleven fields and keeps three copies of them: the current
' values, a snapshot taken by AcceptChanges that the Original properties read, and a snapshot
' taken by BeginEdit that CancelEdit writes back. Each setter fires a property-change notification
' only when the value really changes. Each instance owns a detail collection created with Me as
' its owner. The first SetDBConn call adds that collection to the base ChildCollections. Assigning
' ParentList pushes the list's two connections into the record.
Imports GalriVik

Public Class LocalInventoryCount
    Inherits BaseBizDataObject


    ''' <summary>
    ''' Both constructors create this collection with Me as owner, so it starts non-null. It is
    ''' added to ChildCollections only on the first SetDBConn call, so a collection assigned later
    ''' through the property setter is not added there.
    ''' </summary>
    Dim m_LocalInventoryCountDtls As LocalInventoryCountDtlCollection

    ''' <summary>
    ''' Goes through the property setters rather than the fields, so change notifications fire when
    ''' these values differ from the current ones.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Me.Updated_YN = "N"
        Me.Activ_YN = "Y"
    End Sub

    Public Overrides Sub SetDBConn(d As IDBConn)
        ' The flag makes registration happen once, however many times SetDBConn runs, for example
        ' once from the ParentList setter and again from a factory method.
        If Not m_IsChildCollectionsInit Then
            MyBase.ChildCollections.Add(m_LocalInventoryCountDtls)
            m_IsChildCollectionsInit = True
        End If

        ' Registration comes before this call, so the detail collection is already in
        ' ChildCollections when the base method runs.
        MyBase.SetDBConn(d) 'sets the connection on parent first
    End Sub

    Public Property LocalInventoryCountDtls() As LocalInventoryCountDtlCollection
        Get
            Return m_LocalInventoryCountDtls
        End Get
        Set(value As LocalInventoryCountDtlCollection)
            m_LocalInventoryCountDtls = value
        End Set
    End Property
    ''' <summary>
    ''' Creates the detail collection before calling LoadNew, so the collection exists whenever the
    ''' base initialisation runs.
    ''' </summary>
    Public Sub New()
        m_LocalInventoryCountDtls = New LocalInventoryCountDtlCollection(Me)
        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly and bypasses the setters, so no notifications fire,
    ''' LoadNew is not called, and the Original snapshot stays Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(ByVal nName_TX As String, ByVal nRef_Count_Sts_CD As String, ByVal nInventory_Count_DT As Nullable(Of DateTime), ByVal nCreat_DT As Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nLocal_Inventory_Count_ID As String, ByVal nUpdated_YN As String, ByVal nInventory_Count_ID As Nullable(Of Decimal))
        m_LocalInventoryCountDtls = New LocalInventoryCountDtlCollection(Me)
        m_Name_TX = nName_TX
        m_Ref_Count_Sts_CD = nRef_Count_Sts_CD
        m_Inventory_Count_DT = nInventory_Count_DT
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Local_Inventory_Count_ID = nLocal_Inventory_Count_ID
        m_Updated_YN = nUpdated_YN
        m_Inventory_Count_ID = nInventory_Count_ID
    End Sub

    Friend m_ParentList As LocalInventoryCountCollection
    Public Property ParentList As LocalInventoryCountCollection
        Get
            Return m_ParentList
        End Get
        Set(value As LocalInventoryCountCollection)
            ' The setter reads value.DBConn, so assigning Nothing throws a NullReferenceException.
            ' Because SetDBConn runs here, assigning a parent list also registers the detail
            ' collection.
            m_ParentList = value
            Me.SetDBConn(value.DBConn)
            Me.LocalSetDBConn(value.LocalDBConn)
        End Set
    End Property


    ''' <summary>
    ''' Snapshot written only by AcceptChanges and exposed read-only through the Original
    ''' properties.
    ''' </summary>
    Dim m_OrgName_TX As String
    Dim m_OrgRef_Count_Sts_CD As String
    Dim m_OrgInventory_Count_DT As Nullable(Of DateTime)
    Dim m_OrgCreat_DT As Nullable(Of DateTime)
    Dim m_OrgCreat_BY As String
    Dim m_OrgMod_DT As Nullable(Of DateTime)
    Dim m_OrgMod_BY As String
    Dim m_OrgActiv_YN As String
    Dim m_OrgLocal_Inventory_Count_ID As String
    Dim m_OrgUpdated_YN As String
    Dim m_OrgInventory_Count_ID As Nullable(Of Decimal)
    
    ''' <summary>
    ''' Copies every current field into the snapshot before calling the base method. For example,
    ''' set Name_TX to "A", call AcceptChanges, then set it to "B": Name_TX returns "B" and
    ''' OriginalName_TX returns "A".
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Count_Sts_CD = m_Ref_Count_Sts_CD
        m_OrgInventory_Count_DT = m_Inventory_Count_DT
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgLocal_Inventory_Count_ID = m_Local_Inventory_Count_ID
        m_OrgUpdated_YN = m_Updated_YN
        m_OrgInventory_Count_ID = m_Inventory_Count_ID
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Edit snapshot written by BeginEdit and copied back by CancelEdit.
    ''' </summary>
    Dim m_OldName_TX As String
    Dim m_OldRef_Count_Sts_CD As String
    Dim m_OldInventory_Count_DT As Nullable(Of DateTime)
    Dim m_OldCreat_DT As Nullable(Of DateTime)
    Dim m_OldCreat_BY As String
    Dim m_OldMod_DT As Nullable(Of DateTime)
    Dim m_OldMod_BY As String
    Dim m_OldActiv_YN As String
    Dim m_OldLocal_Inventory_Count_ID As String
    Dim m_OldUpdated_YN As String
    Dim m_OldInventory_Count_ID As Nullable(Of Decimal)
    
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an edit takes the snapshot. A nested call does not overwrite
        ' it, so CancelEdit returns to the state before the first BeginEdit.
        If Not m_Editing Then
            m_OldName_TX = m_Name_TX
            m_OldRef_Count_Sts_CD = m_Ref_Count_Sts_CD
            m_OldInventory_Count_DT = m_Inventory_Count_DT
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldLocal_Inventory_Count_ID = m_Local_Inventory_Count_ID
            m_OldUpdated_YN = m_Updated_YN
            m_OldInventory_Count_ID = m_Inventory_Count_ID
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Writes the fields directly, so the restore fires no property-change notifications.
        If m_Editing Then
            Me.m_Name_TX = m_OldName_TX
            Me.m_Ref_Count_Sts_CD = m_OldRef_Count_Sts_CD
            Me.m_Inventory_Count_DT = m_OldInventory_Count_DT
            Me.m_Creat_DT = m_OldCreat_DT
            Me.m_Creat_BY = m_OldCreat_BY
            Me.m_Mod_DT = m_OldMod_DT
            Me.m_Mod_BY = m_OldMod_BY
            Me.m_Activ_YN = m_OldActiv_YN
            Me.m_Local_Inventory_Count_ID = m_OldLocal_Inventory_Count_ID
            Me.m_Updated_YN = m_OldUpdated_YN
            Me.m_Inventory_Count_ID = m_OldInventory_Count_ID
        End If
        ' This test does not depend on m_Editing, so a new record that has a parent list removes
        ' itself from that list even when no edit was started.
        If m_NewObject And Not Me.m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

    Private m_Name_TX As String
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' The three branches cover empty to non-empty, non-empty to empty, and two different
            ' non-empty values. Null and "" count as the same, so setting "" over Nothing changes
            ' nothing and the field stays Nothing. The comparison is case-sensitive, so changing
            ' "abc" to "ABC" stores the new value and notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If

        End Set
    End Property

    Private m_Ref_Count_Sts_CD As String
    Public Property Ref_Count_Sts_CD() As String
        Get
            Return m_Ref_Count_Sts_CD
        End Get
        Set(ByVal value As String)
            ' Same rules as Name_TX: null and "" are equal, and the comparison is case-sensitive.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Count_Sts_CD) Then
                m_Ref_Count_Sts_CD = value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Count_Sts_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Count_Sts_CD = value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Count_Sts_CD) AndAlso Not value.Equals(m_Ref_Count_Sts_CD) Then
                m_Ref_Count_Sts_CD = value
                NotifyPropertyChanged("Ref_Count_Sts_CD")
            End If

        End Set
    End Property

    Private m_Inventory_Count_DT As Nullable(Of DateTime)
    Public Property Inventory_Count_DT() As Nullable(Of DateTime)
        Get
            ' Returning a new empty Nullable gives the same result as returning the field when it
            ' has no value.
            If Not m_Inventory_Count_DT.HasValue Then
                Return New Nullable(Of DateTime)
            Else
                Return m_Inventory_Count_DT
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' The three branches cover null to value, value to null, and two different values. Two
            ' nulls, or two equal DateTime values, leave the field as it is and fire no
            ' notification.
            If value.HasValue And Not m_Inventory_Count_DT.HasValue Then
                m_Inventory_Count_DT = value
                NotifyPropertyChanged("Inventory_Count_DT")
            ElseIf m_Inventory_Count_DT.HasValue And Not value.HasValue Then
                m_Inventory_Count_DT = value
                NotifyPropertyChanged("Inventory_Count_DT")
            ElseIf value.HasValue AndAlso m_Inventory_Count_DT.HasValue AndAlso Not value.Equals(m_Inventory_Count_DT) Then
                m_Inventory_Count_DT = value
                NotifyPropertyChanged("Inventory_Count_DT")
            End If

        End Set
    End Property

    Private m_Creat_DT As Nullable(Of DateTime)
    Public Property Creat_DT() As Nullable(Of DateTime)
        Get
            If Not m_Creat_DT.HasValue Then
                Return New Nullable(Of DateTime)
            Else
                Return m_Creat_DT
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Same null and equality rules as Inventory_Count_DT.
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

    Private m_Creat_BY As String
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)
            ' Same string rules as Name_TX.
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

    Private m_Mod_DT As Nullable(Of DateTime)
    Public Property Mod_DT() As Nullable(Of DateTime)
        Get
            If Not m_Mod_DT.HasValue Then
                Return New Nullable(Of DateTime)
            Else
                Return m_Mod_DT
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Same null and equality rules as Inventory_Count_DT.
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

    Private m_Mod_BY As String
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)
            ' Same string rules as Name_TX.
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

    Private m_Activ_YN As String
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)
            ' LoadDefaults sets this to "Y". Setting "" over Nothing leaves the field Nothing.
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

    Private m_Local_Inventory_Count_ID As String
    Public Property Local_Inventory_Count_ID() As String
        Get
            Return m_Local_Inventory_Count_ID
        End Get
        Set(ByVal value As String)
            ' This value is also the PkId, so changing it changes the key the base class sees.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Local_Inventory_Count_ID) Then
                m_Local_Inventory_Count_ID = value
                NotifyPropertyChanged("Local_Inventory_Count_ID")
            ElseIf Not String.IsNullOrEmpty(m_Local_Inventory_Count_ID) And String.IsNullOrEmpty(value) Then
                m_Local_Inventory_Count_ID = value
                NotifyPropertyChanged("Local_Inventory_Count_ID")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Local_Inventory_Count_ID) AndAlso Not value.Equals(m_Local_Inventory_Count_ID) Then
                m_Local_Inventory_Count_ID = value
                NotifyPropertyChanged("Local_Inventory_Count_ID")
            End If

        End Set
    End Property

    Private m_Updated_YN As String
    Public Property Updated_YN() As String
        Get
            Return m_Updated_YN
        End Get
        Set(ByVal value As String)
            ' LoadDefaults sets this to "N". The string rules are the same as for Name_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Updated_YN) Then
                m_Updated_YN = value
                NotifyPropertyChanged("Updated_YN")
            ElseIf Not String.IsNullOrEmpty(m_Updated_YN) And String.IsNullOrEmpty(value) Then
                m_Updated_YN = value
                NotifyPropertyChanged("Updated_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Updated_YN) AndAlso Not value.Equals(m_Updated_YN) Then
                m_Updated_YN = value
                NotifyPropertyChanged("Updated_YN")
            End If

        End Set
    End Property

    Private m_Inventory_Count_ID As Nullable(Of Decimal)
    Public Property Inventory_Count_ID() As Nullable(Of Decimal)
        Get
            If Not m_Inventory_Count_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return m_Inventory_Count_ID
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Decimal equality ignores scale, so replacing 1.0 with 1.00 stores nothing and fires
            ' no notification.
            If value.HasValue And Not m_Inventory_Count_ID.HasValue Then
                m_Inventory_Count_ID = value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf m_Inventory_Count_ID.HasValue And Not value.HasValue Then
                m_Inventory_Count_ID = value
                NotifyPropertyChanged("Inventory_Count_ID")
            ElseIf value.HasValue AndAlso m_Inventory_Count_ID.HasValue AndAlso Not value.Equals(m_Inventory_Count_ID) Then
                m_Inventory_Count_ID = value
                NotifyPropertyChanged("Inventory_Count_ID")
            End If

        End Set
    End Property


    ''' <summary>
    ''' These return Nothing until AcceptChanges has run at least once.
    ''' </summary>
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return (m_OrgName_TX)
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Count_Sts_CD() As String
        Get
            Return (m_OrgRef_Count_Sts_CD)
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Count_DT() As Nullable(Of DateTime)
        Get
            Return (m_OrgInventory_Count_DT)
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As Nullable(Of DateTime)
        Get
            Return (m_OrgCreat_DT)
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return (m_OrgCreat_BY)
        End Get
    End Property
    Public ReadOnly Property OriginalMod_DT() As Nullable(Of DateTime)
        Get
            Return (m_OrgMod_DT)
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return (m_OrgMod_BY)
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return (m_OrgActiv_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalLocal_Inventory_Count_ID() As String
        Get
            Return (m_OrgLocal_Inventory_Count_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalUpdated_YN() As String
        Get
            Return (m_OrgUpdated_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Count_ID() As Nullable(Of Decimal)
        Get
            Return (m_OrgInventory_Count_ID)
        End Get
    End Property

    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The key is a string and is Nothing until Local_Inventory_Count_ID is set.
            Return Me.Local_Inventory_Count_ID
        End Get
    End Property

    Public Function GetClone() As LocalInventoryCount
        ' The parameterless constructor runs LoadNew and creates a fresh, empty detail collection.
        ' The clone gets no details, no ParentList, no connections and no snapshots.
        Dim iLocalInventoryCount As New LocalInventoryCount
        ' Copies go through the setters, so a source value of "" leaves the clone's field Nothing
        ' rather than "".
        iLocalInventoryCount.Name_TX = Me.Name_TX
        iLocalInventoryCount.Ref_Count_Sts_CD = Me.Ref_Count_Sts_CD
        iLocalInventoryCount.Inventory_Count_DT = Me.Inventory_Count_DT
        iLocalInventoryCount.Creat_DT = Me.Creat_DT
        iLocalInventoryCount.Creat_BY = Me.Creat_BY
        iLocalInventoryCount.Mod_DT = Me.Mod_DT
        iLocalInventoryCount.Mod_BY = Me.Mod_BY
        iLocalInventoryCount.Activ_YN = Me.Activ_YN
        iLocalInventoryCount.Local_Inventory_Count_ID = Me.Local_Inventory_Count_ID
        iLocalInventoryCount.Updated_YN = Me.Updated_YN
        iLocalInventoryCount.Inventory_Count_ID = Me.Inventory_Count_ID
        Return iLocalInventoryCount

    End Function

End Class
