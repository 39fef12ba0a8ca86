' Holds one row of V_ActiveLocCheck data as an editable business object: nullable decimal ids, a
' name, and several _YN and code text fields. Each value lives in three copies. The current field
' is what the public properties read and write. An Old snapshot is taken by BeginEdit and copied
' back by CancelEdit. An Org baseline is set by AcceptChanges and shown through the Original
' properties. Data arrives through LoadDataFromDto, which passes every value through the
' change-notifying setters, and leaves through GetDto, which adds insert or change flags from the
' base class. An instance may belong to a V_ActiveLocCheckCollection, and CancelEdit removes it
' from that collection while it is still new.
Imports System.ComponentModel
Imports GalriVik
Imports PosCommon

Public Class V_ActiveLocCheck
    Inherits BaseBizDataObject



#Region " Class Data "
    ''' <summary>
    ''' Identifies the DTO this object was loaded from or will produce; GetDto copies it out
    ''' unchanged, while GetClone gives the copy a freshly generated one.
    ''' </summary>
    Dim m_DtoGUID As Guid
    ''' <summary>
    ''' Last DTO passed to LoadDataFromDto or built by GetDto; GetDto replaces it with a new
    ''' instance on every call.
    ''' </summary>
    Dim m_Dto As dtoV_ActiveLocCheck
    ''' <summary>
    ''' Current values, read and written by the public properties; their setters raise a change
    ''' notification only when a value really changes.
    ''' </summary>
    Dim m_Item_ID As Nullable(Of Decimal)
    Dim m_Activ_YN As String
    Dim m_Name_TX As String
    Dim m_Promo_ID As Nullable(Of Decimal)
    Dim m_PriceActiv_YN As String
    Dim m_POActiv_YN As String
    Dim m_PO_ID As Nullable(Of Decimal)
    Dim m_PO_No_TX As String
    Dim m_Inventory_Receive_ID As Nullable(Of Decimal)
    Dim m_ReceiveActiv_YN As String
    Dim m_SubMenuActiv_YN As String
    Dim m_Menu_ID As Nullable(Of Decimal)
    Dim m_Ref_Receive_Sts_CD As String

    ''' <summary>
    ''' Snapshot taken by the first BeginEdit of an edit session and copied back by CancelEdit;
    ''' outside a session these may hold values from an earlier one.
    ''' </summary>
    Dim m_OldItem_ID As Nullable(Of Decimal)
    Dim m_OldActiv_YN As String
    Dim m_OldName_TX As String
    Dim m_OldPromo_ID As Nullable(Of Decimal)
    Dim m_OldPriceActiv_YN As String
    Dim m_OldPOActiv_YN As String
    Dim m_OldPO_ID As Nullable(Of Decimal)
    Dim m_OldPO_No_TX As String
    Dim m_OldInventory_Receive_ID As Nullable(Of Decimal)
    Dim m_OldReceiveActiv_YN As String
    Dim m_OldSubMenuActiv_YN As String
    Dim m_OldMenu_ID As Nullable(Of Decimal)
    Dim m_OldRef_Receive_Sts_CD As String

    ''' <summary>
    ''' Baseline written only by AcceptChanges and exposed read-only through the Original
    ''' properties; until AcceptChanges runs they stay Nothing, even after the value constructor has
    ''' filled the current fields.
    ''' </summary>
    Dim m_OrgItem_ID As Nullable(Of Decimal)
    Dim m_OrgActiv_YN As String
    Dim m_OrgName_TX As String
    Dim m_OrgPromo_ID As Nullable(Of Decimal)
    Dim m_OrgPriceActiv_YN As String
    Dim m_OrgPOActiv_YN As String
    Dim m_OrgPO_ID As Nullable(Of Decimal)
    Dim m_OrgPO_No_TX As String
    Dim m_OrgInventory_Receive_ID As Nullable(Of Decimal)
    Dim m_OrgReceiveActiv_YN As String
    Dim m_OrgSubMenuActiv_YN As String
    Dim m_OrgMenu_ID As Nullable(Of Decimal)
    Dim m_OrgRef_Receive_Sts_CD As String

    ''' <summary>
    ''' Owning collection, if any; CancelEdit removes a new object from it, so it stays Nothing for
    ''' objects that do not belong to a list.
    ''' </summary>
    Friend m_ParentList As V_ActiveLocCheckCollection
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Runs the base LoadNew setup; GetClone builds its copy through this constructor, so every
    ''' clone goes through it too.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes straight to the fields, so no change notification is raised and LoadNew is not
    ''' called; the Org baseline stays empty until AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nActiv_YN As String, ByVal nName_TX As String, ByVal nPromo_ID As Nullable(Of Decimal), ByVal nPriceActiv_YN As String, ByVal nPOActiv_YN As String, ByVal nPO_ID As Nullable(Of Decimal), ByVal nPO_No_TX As String, ByVal nInventory_Receive_ID As Nullable(Of Decimal), ByVal nReceiveActiv_YN As String, ByVal nSubMenuActiv_YN As String, ByVal nMenu_ID As Nullable(Of Decimal), ByVal nRef_Receive_Sts_CD As String)
        m_Item_ID = nItem_ID
        m_Activ_YN = nActiv_YN
        m_Name_TX = nName_TX
        m_Promo_ID = nPromo_ID
        m_PriceActiv_YN = nPriceActiv_YN
        m_POActiv_YN = nPOActiv_YN
        m_PO_ID = nPO_ID
        m_PO_No_TX = nPO_No_TX
        m_Inventory_Receive_ID = nInventory_Receive_ID
        m_ReceiveActiv_YN = nReceiveActiv_YN
        m_SubMenuActiv_YN = nSubMenuActiv_YN
        m_Menu_ID = nMenu_ID
        m_Ref_Receive_Sts_CD = nRef_Receive_Sts_CD
    End Sub

#End Region

#Region " Public Properties and Methods "

    Public Property ParentList() As V_ActiveLocCheckCollection
        Get
            Return (m_ParentList)
        End Get
        Set(ByVal Value As V_ActiveLocCheckCollection)
            m_ParentList = Value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline, so afterwards each Original property equals its
    ''' current property; the base call comes last, once every Org field is in place.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgItem_ID = m_Item_ID
        m_OrgActiv_YN = m_Activ_YN
        m_OrgName_TX = m_Name_TX
        m_OrgPromo_ID = m_Promo_ID
        m_OrgPriceActiv_YN = m_PriceActiv_YN
        m_OrgPOActiv_YN = m_POActiv_YN
        m_OrgPO_ID = m_PO_ID
        m_OrgPO_No_TX = m_PO_No_TX
        m_OrgInventory_Receive_ID = m_Inventory_Receive_ID
        m_OrgReceiveActiv_YN = m_ReceiveActiv_YN
        m_OrgSubMenuActiv_YN = m_SubMenuActiv_YN
        m_OrgMenu_ID = m_Menu_ID
        m_OrgRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD

        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Only the first call of a session takes the snapshot. For example, BeginEdit, then Name_TX
    ''' changed from A to B, then BeginEdit again, then CancelEdit still restores A, because the
    ''' second call finds m_Editing already True.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            m_OldItem_ID = m_Item_ID
            m_OldActiv_YN = m_Activ_YN
            m_OldName_TX = m_Name_TX
            m_OldPromo_ID = m_Promo_ID
            m_OldPriceActiv_YN = m_PriceActiv_YN
            m_OldPOActiv_YN = m_POActiv_YN
            m_OldPO_ID = m_PO_ID
            m_OldPO_No_TX = m_PO_No_TX
            m_OldInventory_Receive_ID = m_Inventory_Receive_ID
            m_OldReceiveActiv_YN = m_ReceiveActiv_YN
            m_OldSubMenuActiv_YN = m_SubMenuActiv_YN
            m_OldMenu_ID = m_Menu_ID
            m_OldRef_Receive_Sts_CD = m_Ref_Receive_Sts_CD
        End If
        ' Set even when already editing, so repeated calls keep the session open without touching
        ' the snapshot.
        m_Editing = True
    End Sub
    
    ''' <summary>
    ''' Restores the snapshot by writing the fields directly, so bound listeners get no change
    ''' notification for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Item_ID = m_OldItem_ID
            m_Activ_YN = m_OldActiv_YN
            m_Name_TX = m_OldName_TX
            m_Promo_ID = m_OldPromo_ID
            m_PriceActiv_YN = m_OldPriceActiv_YN
            m_POActiv_YN = m_OldPOActiv_YN
            m_PO_ID = m_OldPO_ID
            m_PO_No_TX = m_OldPO_No_TX
            m_Inventory_Receive_ID = m_OldInventory_Receive_ID
            m_ReceiveActiv_YN = m_OldReceiveActiv_YN
            m_SubMenuActiv_YN = m_OldSubMenuActiv_YN
            m_Menu_ID = m_OldMenu_ID
            m_Ref_Receive_Sts_CD = m_OldRef_Receive_Sts_CD
        End If

        ' A new object is dropped from its parent list on cancel even when no edit session was
        ' open, since this test sits outside the m_Editing check.
        If (m_NewObject) Then
            If Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        End If

        ' Ends the session, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
    ''' <summary>
    ''' Returns an empty Nullable when no value is held, otherwise a Nullable wrapping the same
    ''' decimal.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' The three branches notify only on a real change: Nothing to 5 and 5 to Nothing each
            ' notify, and 5 to 5 does nothing. Decimal equality compares numeric value, so 5.0
            ' replacing 5.00 counts as unchanged and the stored 5.00 is kept.
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Not Value.HasValue And m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso (Not Value.Equals(m_Item_ID)) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return (m_Activ_YN)
        End Get
        Set(ByVal Value As String)
            ' Nothing and the empty string count as the same state: setting an empty string over
            ' Nothing neither assigns nor notifies, so the field stays Nothing. Two non-empty
            ' values are compared ordinally and case-sensitively, so y replacing Y notifies.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not Value.Equals(m_Activ_YN)) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same empty-versus-Nothing and case-sensitive rules as Activ_YN apply here and to every
    ''' other text property below.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return (m_Name_TX)
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) AndAlso (Not Value.Equals(m_Name_TX)) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The same value-based rules as Item_ID apply here and to the other nullable decimal
    ''' properties.
    ''' </summary>
    Public Property Promo_ID() As Nullable(Of Decimal)
        Get
            If Not m_Promo_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Promo_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Promo_ID.HasValue Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            ElseIf Not Value.HasValue And m_Promo_ID.HasValue Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            ElseIf Value.HasValue AndAlso m_Promo_ID.HasValue AndAlso (Not Value.Equals(m_Promo_ID)) Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            End If
        End Set
    End Property

    Public Property PriceActiv_YN() As String
        Get
            Return (m_PriceActiv_YN)
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PriceActiv_YN) Then
                m_PriceActiv_YN = Value
                NotifyPropertyChanged("PriceActiv_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_PriceActiv_YN) Then
                m_PriceActiv_YN = Value
                NotifyPropertyChanged("PriceActiv_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_PriceActiv_YN)) AndAlso (Not Value.Equals(m_PriceActiv_YN)) Then
                m_PriceActiv_YN = Value
                NotifyPropertyChanged("PriceActiv_YN")
            End If
        End Set
    End Property

    Public Property POActiv_YN() As String
        Get
            Return (m_POActiv_YN)
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_POActiv_YN) Then
                m_POActiv_YN = Value
                NotifyPropertyChanged("POActiv_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_POActiv_YN) Then
                m_POActiv_YN = Value
                NotifyPropertyChanged("POActiv_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_POActiv_YN)) AndAlso (Not Value.Equals(m_POActiv_YN)) Then
                m_POActiv_YN = Value
                NotifyPropertyChanged("POActiv_YN")
            End If
        End Set
    End Property

    Public Property PO_ID() As Nullable(Of Decimal)
        Get
            If Not m_PO_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_PO_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_PO_ID.HasValue Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            ElseIf Not Value.HasValue And m_PO_ID.HasValue Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            ElseIf Value.HasValue AndAlso m_PO_ID.HasValue AndAlso (Not Value.Equals(m_PO_ID)) Then
                m_PO_ID = Value
                NotifyPropertyChanged("PO_ID")
            End If
        End Set
    End Property

    Public Property PO_No_TX() As String
        Get
            Return (m_PO_No_TX)
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PO_No_TX) Then
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_PO_No_TX) Then
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_PO_No_TX)) AndAlso (Not Value.Equals(m_PO_No_TX)) Then
                m_PO_No_TX = Value
                NotifyPropertyChanged("PO_No_TX")
            End If
        End Set
    End Property

    Public Property Inventory_Receive_ID() As Nullable(Of Decimal)
        Get
            If Not m_Inventory_Receive_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Inventory_Receive_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Inventory_Receive_ID.HasValue Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf Not Value.HasValue And m_Inventory_Receive_ID.HasValue Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            ElseIf Value.HasValue AndAlso m_Inventory_Receive_ID.HasValue AndAlso (Not Value.Equals(m_Inventory_Receive_ID)) Then
                m_Inventory_Receive_ID = Value
                NotifyPropertyChanged("Inventory_Receive_ID")
            End If
        End Set
    End Property

    Public Property ReceiveActiv_YN() As String
        Get
            Return (m_ReceiveActiv_YN)
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ReceiveActiv_YN) Then
                m_ReceiveActiv_YN = Value
                NotifyPropertyChanged("ReceiveActiv_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_ReceiveActiv_YN) Then
                m_ReceiveActiv_YN = Value
                NotifyPropertyChanged("ReceiveActiv_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_ReceiveActiv_YN)) AndAlso (Not Value.Equals(m_ReceiveActiv_YN)) Then
                m_ReceiveActiv_YN = Value
                NotifyPropertyChanged("ReceiveActiv_YN")
            End If
        End Set
    End Property

    Public Property SubMenuActiv_YN() As String
        Get
            Return (m_SubMenuActiv_YN)
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_SubMenuActiv_YN) Then
                m_SubMenuActiv_YN = Value
                NotifyPropertyChanged("SubMenuActiv_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_SubMenuActiv_YN) Then
                m_SubMenuActiv_YN = Value
                NotifyPropertyChanged("SubMenuActiv_YN")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_SubMenuActiv_YN)) AndAlso (Not Value.Equals(m_SubMenuActiv_YN)) Then
                m_SubMenuActiv_YN = Value
                NotifyPropertyChanged("SubMenuActiv_YN")
            End If
        End Set
    End Property

    Public Property Menu_ID() As Nullable(Of Decimal)
        Get
            If Not m_Menu_ID.HasValue Then
                Return New Nullable(Of Decimal)
            Else
                Return New Nullable(Of Decimal)(m_Menu_ID.Value)
            End If
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Menu_ID.HasValue Then
                m_Menu_ID = Value
                NotifyPropertyChanged("Menu_ID")
            ElseIf Not Value.HasValue And m_Menu_ID.HasValue Then
                m_Menu_ID = Value
                NotifyPropertyChanged("Menu_ID")
            ElseIf Value.HasValue AndAlso m_Menu_ID.HasValue AndAlso (Not Value.Equals(m_Menu_ID)) Then
                m_Menu_ID = Value
                NotifyPropertyChanged("Menu_ID")
            End If
        End Set
    End Property

    Public Property Ref_Receive_Sts_CD() As String
        Get
            Return (m_Ref_Receive_Sts_CD)
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) Then
                m_Ref_Receive_Sts_CD = Value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD) Then
                m_Ref_Receive_Sts_CD = Value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            ElseIf (Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Receive_Sts_CD)) AndAlso (Not Value.Equals(m_Ref_Receive_Sts_CD)) Then
                m_Ref_Receive_Sts_CD = Value
                NotifyPropertyChanged("Ref_Receive_Sts_CD")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original properties return the Org baseline directly; comparing them with the current
    ''' properties shows what changed since the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return (m_OrgItem_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return (m_OrgActiv_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return (m_OrgName_TX)
        End Get
    End Property
    Public ReadOnly Property OriginalPromo_ID() As Nullable(Of Decimal)
        Get
            Return (m_OrgPromo_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalPriceActiv_YN() As String
        Get
            Return (m_OrgPriceActiv_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalPOActiv_YN() As String
        Get
            Return (m_OrgPOActiv_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalPO_ID() As Nullable(Of Decimal)
        Get
            Return (m_OrgPO_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalPO_No_TX() As String
        Get
            Return (m_OrgPO_No_TX)
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_Receive_ID() As Nullable(Of Decimal)
        Get
            Return (m_OrgInventory_Receive_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalReceiveActiv_YN() As String
        Get
            Return (m_OrgReceiveActiv_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalSubMenuActiv_YN() As String
        Get
            Return (m_OrgSubMenuActiv_YN)
        End Get
    End Property
    Public ReadOnly Property OriginalMenu_ID() As Nullable(Of Decimal)
        Get
            Return (m_OrgMenu_ID)
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Receive_Sts_CD() As String
        Get
            Return (m_OrgRef_Receive_Sts_CD)
        End Get
    End Property

    ''' <summary>
    ''' Uses Item_ID as the key; when Item_ID has no value, boxing the empty Nullable yields
    ''' Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Item_ID
        End Get
    End Property

    ''' <summary>
    ''' Loads and then accepts, so the loaded values also become the Original baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_ActiveLocCheck)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' With Accept False the values are loaded but the Org baseline keeps its earlier contents. A
    ''' null dto fails at dto.DtoGUID, after m_Dto has already been set to Nothing.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_ActiveLocCheck, Accept As Boolean)
        Me.StartDataLoad()

        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted comes from the DTO as well, so loading a deleted DTO yields a deleted object.
        Me.IsDeleted = dto.IsDeleted
        ' Values pass through the property setters, so their change rules apply: a dto text value
        ' of Nothing does not replace an empty string already held, nor an empty string replace
        ' Nothing.
        Me.Item_ID = dto.Item_ID
        Me.Activ_YN = dto.Activ_YN
        Me.Name_TX = dto.Name_TX
        Me.Promo_ID = dto.Promo_ID
        Me.PriceActiv_YN = dto.PriceActiv_YN
        Me.POActiv_YN = dto.POActiv_YN
        Me.PO_ID = dto.PO_ID
        Me.PO_No_TX = dto.PO_No_TX
        Me.Inventory_Receive_ID = dto.Inventory_Receive_ID
        Me.ReceiveActiv_YN = dto.ReceiveActiv_YN
        Me.SubMenuActiv_YN = dto.SubMenuActiv_YN
        Me.Menu_ID = dto.Menu_ID
        Me.Ref_Receive_Sts_CD = dto.Ref_Receive_Sts_CD

        ' AcceptChanges runs only after EndDataLoad, and the child DTOs are loaded last, once the
        ' baseline is set.
        Me.EndDataLoad()
        If Accept Then
            Me.AcceptChanges()
        End If

        Me.LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Builds a new DTO on each call, so edits to a DTO returned earlier do not flow back into this
    ''' object or into the next one returned.
    ''' </summary>
    Public Function GetDto() As dtoV_ActiveLocCheck
        m_Dto = New dtoV_ActiveLocCheck
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' This method sets at most one of the two flags: an inserted object is marked only as
        ' inserted, and HasChanges is set only for objects that are not inserted and report
        ' changes.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        ' Values are read through the getters, so unset nullable ids arrive as empty Nullables.
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Promo_ID = Me.Promo_ID
        m_Dto.PriceActiv_YN = Me.PriceActiv_YN
        m_Dto.POActiv_YN = Me.POActiv_YN
        m_Dto.PO_ID = Me.PO_ID
        m_Dto.PO_No_TX = Me.PO_No_TX
        m_Dto.Inventory_Receive_ID = Me.Inventory_Receive_ID
        m_Dto.ReceiveActiv_YN = Me.ReceiveActiv_YN
        m_Dto.SubMenuActiv_YN = Me.SubMenuActiv_YN
        m_Dto.Menu_ID = Me.Menu_ID
        m_Dto.Ref_Receive_Sts_CD = Me.Ref_Receive_Sts_CD

        ' Child DTOs are gathered after this object's own fields are filled and before the DTO is
        ' returned.
        Me.GetChildDtos()

        Return m_Dto
    End Function

    ''' <summary>
    ''' Copies only the current values into a fresh object with a new DtoGUID. IsDeleted, the
    ''' Original baseline, the parent list and the stored DTO are not carried over. Because the
    ''' values pass through the new object's setters, the same change rules decide whether each one
    ''' raises a notification there.
    ''' </summary>
    Public Function GetClone() As V_ActiveLocCheck
        Return New V_ActiveLocCheck() With
            {.DtoGUID = Guid.NewGuid(),
                .Item_ID = Item_ID,
                .Activ_YN = Activ_YN,
                .Name_TX = Name_TX,
                .Promo_ID = Promo_ID,
                .PriceActiv_YN = PriceActiv_YN,
                .POActiv_YN = POActiv_YN,
                .PO_ID = PO_ID,
                .PO_No_TX = PO_No_TX,
                .Inventory_Receive_ID = Inventory_Receive_ID,
                .ReceiveActiv_YN = ReceiveActiv_YN,
                .SubMenuActiv_YN = SubMenuActiv_YN,
                .Menu_ID = Menu_ID,
                .Ref_Receive_Sts_CD = Ref_Receive_Sts_CD}
    End Function
#End Region

#Region " Private Methods "

#End Region

End Class
