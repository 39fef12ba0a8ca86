' Holds one shipment record as an editable business object that keeps three copies of every
' column. The first copy is the current values behind the public properties. The second is an
' "Org" baseline taken by AcceptChanges, and the third is an "Old" snapshot taken by BeginEdit so
' CancelEdit can roll back. Data comes in through the full-argument constructor, which writes the
' fields directly, or through LoadDataFromDto, which sends each dto column through the property
' setters. It goes out through GetDto, which builds a fresh dtoShipments flagged for insert or
' update. Each setter raises NotifyPropertyChanged only on a real change, and the object can
' belong to a ShipmentsCollection whose parent invoice supplies defaults.
Imports PosCommon


Partial Public Class Shipments
    Inherits GalriVik.BaseBizDataObject


    ''' <summary>
    ''' Fills defaults for a new shipment. When the owning list has a parent invoice, its invoice ID
    ''' and Ref_Ship_CD are copied over, and in every case the record is marked active and given a
    ''' creation date. All values go through the property setters, so each one that differs from the
    ''' current field raises a change notification.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        ' Add custom code to load default for a new object here.
        'Added this code to provide some default values
        If m_ParentList.ParentInvoice IsNot Nothing Then
            ' Both values are copied once from whichever invoice the list points at now, so later
            ' changes to that invoice are not followed here.
            Invoice_ID = m_ParentList.ParentInvoice.Invoice_ID
            Ref_Ship_CD = m_ParentList.ParentInvoice.Ref_Ship_CD
        End If
        ' The Activ_YN setter compares strings ordinally and case-sensitively, so a later
        ' assignment of "y" would count as a change from this "Y".
        Activ_YN = "Y"
        ' Today carries the current date with a zero time of day, so Creat_DT holds only the day
        ' of creation.
        Creat_DT = Today


    End Sub
#Region " Public Properties "
    ''' <summary>
    ''' Selection flag for the caller's own use. It has no part in AcceptChanges, BeginEdit,
    ''' CancelEdit, GetDto or GetClone, and its setter raises no change notification.
    ''' </summary>
    Dim _Selected As Boolean
    Public Property Selected As Boolean
        Get
            Return _Selected
        End Get
        Set(value As Boolean)
            _Selected = value
        End Set
    End Property
#End Region
#Region " Constructor "

    ''' <summary>
    ''' Creates an empty shipment with Selected cleared before the inherited LoadNew runs. GetClone
    ''' uses this constructor, so whatever LoadNew sets is in place before the clone's columns are
    ''' copied over it.
    ''' </summary>
    Public Sub New()
        Selected = False
        LoadNew()
    End Sub

    ''' <summary>
    ''' Builds a shipment from a full set of column values by writing straight to the backing fields
    ''' rather than through the setters. No change notifications fire, and Nothing versus an empty
    ''' string is kept exactly as passed. LoadNew is not called, and the Org and Old snapshots stay
    ''' empty until AcceptChanges or BeginEdit fills them.
    ''' </summary>
    Public Sub New( _
                   ByVal nShipment_ID As Nullable(Of Decimal), _
                   ByVal nInvoice_ID As Nullable(Of Decimal), _
                   ByVal nTotal_Charge_NR As Nullable(Of Decimal), _
                   ByVal nTrack_TX As String, _
                   ByVal nTotal_Weight_NR As Nullable(Of Decimal), _
                   ByVal nShip_ID_TX As String, _
                   ByVal nVoid_Ind_TX As String, _
                   ByVal nRef_No_TX As String, _
                   ByVal nPackages_NR As Nullable(Of Decimal), _
                   ByVal nMaster_Ship_ID_TX As String, _
                   ByVal nPackage_Charge_NR As Nullable(Of Decimal), _
                   ByVal nPackage_Weight_NR As Nullable(Of Decimal), _
                   ByVal nRef_Ship_CD As String, _
                   ByVal nWeb_Link_ID As Nullable(Of Decimal), _
                   ByVal nCreat_DT As Nullable(Of Date), _
                   ByVal nCreat_BY As String, _
                   ByVal nMod_DT As Nullable(Of Date), _
                   ByVal nMod_BY As String, _
                   ByVal nActiv_YN As String, _
                   ByVal nInvoice_Web_Link_ID As Nullable(Of Decimal), _
                   ByVal nWeb_Ship_CD As String _
                   )
        Selected = False
        m_Shipment_ID = nShipment_ID
        m_Invoice_ID = nInvoice_ID
        m_Total_Charge_NR = nTotal_Charge_NR
        m_Track_TX = nTrack_TX
        m_Total_Weight_NR = nTotal_Weight_NR
        m_Ship_ID_TX = nShip_ID_TX
        m_Void_Ind_TX = nVoid_Ind_TX
        m_Ref_No_TX = nRef_No_TX
        m_Packages_NR = nPackages_NR
        m_Master_Ship_ID_TX = nMaster_Ship_ID_TX
        m_Package_Charge_NR = nPackage_Charge_NR
        m_Package_Weight_NR = nPackage_Weight_NR
        m_Ref_Ship_CD = nRef_Ship_CD
        m_Web_Link_ID = nWeb_Link_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Invoice_Web_Link_ID = nInvoice_Web_Link_ID
        m_Web_Ship_CD = nWeb_Ship_CD
    End Sub

#End Region
#Region " Public Children Properties "

    ''' <summary>
    ''' Owning collection. LoadDefaults reads its parent invoice, and CancelEdit removes a new
    ''' object from it. It is Friend so code elsewhere in the assembly can assign it without going
    ''' through ParentList.
    ''' </summary>
    Friend m_ParentList As PosBeData.ShipmentsCollection




    Public Property ParentList() As PosBeData.ShipmentsCollection
        Get
            ParentList = m_ParentList
        End Get
        Set(ByVal Value As PosBeData.ShipmentsCollection)
            ' Only the reference is stored; assigning a list here does not add this object to that
            ' collection.
            m_ParentList = Value
        End Set
    End Property


#End Region
#Region " Public Shared Properties "
#End Region
#Region " Public Methods "

    ''' <summary>
    ''' Makes the current values the new baseline. Every column is copied into its Org field, which
    ''' the Original properties expose, before the base AcceptChanges runs.
    ''' </summary>
    Overrides Sub AcceptChanges()
        m_OrgShipment_ID = m_Shipment_ID
        m_OrgInvoice_ID = m_Invoice_ID
        m_OrgTotal_Charge_NR = m_Total_Charge_NR
        m_OrgTrack_TX = m_Track_TX
        m_OrgTotal_Weight_NR = m_Total_Weight_NR
        m_OrgShip_ID_TX = m_Ship_ID_TX
        m_OrgVoid_Ind_TX = m_Void_Ind_TX
        m_OrgRef_No_TX = m_Ref_No_TX
        m_OrgPackages_NR = m_Packages_NR
        m_OrgMaster_Ship_ID_TX = m_Master_Ship_ID_TX
        m_OrgPackage_Charge_NR = m_Package_Charge_NR
        m_OrgPackage_Weight_NR = m_Package_Weight_NR
        m_OrgRef_Ship_CD = m_Ref_Ship_CD
        m_OrgWeb_Link_ID = m_Web_Link_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgInvoice_Web_Link_ID = m_Invoice_Web_Link_ID
        m_OrgWeb_Ship_CD = m_Web_Ship_CD
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Snapshots every column into the Old fields only when no edit is open. Repeated calls during
    ''' an edit leave the snapshot alone, so CancelEdit returns to the state at the first BeginEdit.
    ''' Example: BeginEdit with Packages_NR 2, set it to 3, call BeginEdit again, set it to 4, then
    ''' CancelEdit restores 2.
    ''' </summary>
    Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' Add any BeginEdit logic here
            m_OldShipment_ID = m_Shipment_ID
            m_OldInvoice_ID = m_Invoice_ID
            m_OldTotal_Charge_NR = m_Total_Charge_NR
            m_OldTrack_TX = m_Track_TX
            m_OldTotal_Weight_NR = m_Total_Weight_NR
            m_OldShip_ID_TX = m_Ship_ID_TX
            m_OldVoid_Ind_TX = m_Void_Ind_TX
            m_OldRef_No_TX = m_Ref_No_TX
            m_OldPackages_NR = m_Packages_NR
            m_OldMaster_Ship_ID_TX = m_Master_Ship_ID_TX
            m_OldPackage_Charge_NR = m_Package_Charge_NR
            m_OldPackage_Weight_NR = m_Package_Weight_NR
            m_OldRef_Ship_CD = m_Ref_Ship_CD
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldInvoice_Web_Link_ID = m_Invoice_Web_Link_ID
            m_OldWeb_Ship_CD = m_Web_Ship_CD
        End If
        ' Setting the flag after the snapshot is what makes the guard above skip copying on nested
        ' calls.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the Old snapshot only if an edit is open. The fields are written directly, so no
    ''' change notifications are raised for the rolled-back values.
    ''' </summary>
    Overrides Sub CancelEdit()
        If m_Editing Then
            ' Add any CancelEdit logic here
            m_Shipment_ID = m_OldShipment_ID
            m_Invoice_ID = m_OldInvoice_ID
            m_Total_Charge_NR = m_OldTotal_Charge_NR
            m_Track_TX = m_OldTrack_TX
            m_Total_Weight_NR = m_OldTotal_Weight_NR
            m_Ship_ID_TX = m_OldShip_ID_TX
            m_Void_Ind_TX = m_OldVoid_Ind_TX
            m_Ref_No_TX = m_OldRef_No_TX
            m_Packages_NR = m_OldPackages_NR
            m_Master_Ship_ID_TX = m_OldMaster_Ship_ID_TX
            m_Package_Charge_NR = m_OldPackage_Charge_NR
            m_Package_Weight_NR = m_OldPackage_Weight_NR
            m_Ref_Ship_CD = m_OldRef_Ship_CD
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Invoice_Web_Link_ID = m_OldInvoice_Web_Link_ID
            m_Web_Ship_CD = m_OldWeb_Ship_CD
        End If
        ' This check sits outside the editing branch, so a new object is removed from its list
        ' even when no edit was open. The test on m_ParentList lets an object that belongs to no
        ' list pass through without a call on Nothing.
        If m_NewObject And Not m_ParentList Is Nothing Then
            'Added if checks to prevent crosslinking errors
            m_ParentList.Remove(Me)
        End If
        ' Closing the edit here means the next BeginEdit takes a fresh snapshot instead of keeping
        ' this one.
        m_Editing = False
    End Sub

#End Region
#Region " Public Shared Methods "

#End Region
#Region " Friend Methods (for serialization) "
#End Region
#Region " Public properties "

    ''' <summary>
    ''' Identifier copied from the dto in LoadDataFromDto and written into each new dto by GetDto,
    ''' so a dto produced later carries the same Guid as the one loaded.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Gets/sets the Guid of the object's data transfer copy.
    ''' </summary>
    ''' <value>a Guid value</value>
    ''' <remarks></remarks>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property


    Private m_Shipment_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' The getter returns either the stored value or a null Nullable, which amounts to returning
    ''' the field. The setter stores and notifies in three cases only: null to value, value to null,
    ''' or two values that differ. Nullable Equals compares the underlying Decimal numerically, so
    ''' writing 5.00 over 5 matches no branch, raises nothing and keeps the stored 5.
    ''' </summary>
    Public Property [Shipment_ID]() As System.Nullable(Of Decimal)
        Get
            If m_Shipment_ID.HasValue Then
                Return m_Shipment_ID.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' When both the field and Value are null, none of the three branches match, so
            ' assigning Nothing to an ID that is already empty raises no notification.
            If Value.HasValue And m_Shipment_ID.HasValue = False Then
                m_Shipment_ID = Value
                NotifyPropertyChanged("Shipment_ID")
            ElseIf m_Shipment_ID.HasValue And Value.HasValue = False Then
                m_Shipment_ID = Value
                NotifyPropertyChanged("Shipment_ID")
            ElseIf Value.HasValue AndAlso m_Shipment_ID.HasValue AndAlso Not Value.Equals(m_Shipment_ID) Then
                m_Shipment_ID = Value
                NotifyPropertyChanged("Shipment_ID")
            End If
        End Set
    End Property

    Private m_Invoice_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' LoadDefaults fills this from the parent invoice; otherwise it follows the same three-case
    ''' change rule as Shipment_ID.
    ''' </summary>
    Public Property [Invoice_ID]() As System.Nullable(Of Decimal)
        Get
            If m_Invoice_ID.HasValue Then
                Return m_Invoice_ID.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And m_Invoice_ID.HasValue = False Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf m_Invoice_ID.HasValue And Value.HasValue = False Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            ElseIf Value.HasValue AndAlso m_Invoice_ID.HasValue AndAlso Not Value.Equals(m_Invoice_ID) Then
                m_Invoice_ID = Value
                NotifyPropertyChanged("Invoice_ID")
            End If
        End Set
    End Property

    Private m_Total_Charge_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Same rule as Shipment_ID: writing 10.50 over a stored 10.5 raises nothing and leaves the old
    ''' scale in the field.
    ''' </summary>
    Public Property [Total_Charge_NR]() As System.Nullable(Of Decimal)
        Get
            If m_Total_Charge_NR.HasValue Then
                Return m_Total_Charge_NR.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And m_Total_Charge_NR.HasValue = False Then
                m_Total_Charge_NR = Value
                NotifyPropertyChanged("Total_Charge_NR")
            ElseIf m_Total_Charge_NR.HasValue And Value.HasValue = False Then
                m_Total_Charge_NR = Value
                NotifyPropertyChanged("Total_Charge_NR")
            ElseIf Value.HasValue AndAlso m_Total_Charge_NR.HasValue AndAlso Not Value.Equals(m_Total_Charge_NR) Then
                m_Total_Charge_NR = Value
                NotifyPropertyChanged("Total_Charge_NR")
            End If
        End Set
    End Property

    Private m_Track_TX As String
    ''' <summary>
    ''' Strings follow a different rule: Nothing and "" count as the same blank value. Only blank to
    ''' non-blank, non-blank to blank, or two different non-blank strings are stored and notified.
    ''' With m_Track_TX Nothing and Value "", neither side is non-blank, so nothing matches and the
    ''' field stays Nothing. With "ABC" stored and "abc" assigned, the third branch applies, because
    ''' String.Equals is ordinal and case-sensitive.
    ''' </summary>
    Public Property [Track_TX]() As String
        Get
            Return m_Track_TX
        End Get
        Set(ByVal Value As String)
            ' String.IsNullOrEmpty accepts Nothing, so the plain And in the first two tests cannot
            ' fail on a null string. The third test short-circuits with AndAlso so Value.Equals is
            ' never called on Nothing.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Track_TX) Then
                m_Track_TX = Value
                NotifyPropertyChanged("Track_TX")
            ElseIf Not String.IsNullOrEmpty(m_Track_TX) And String.IsNullOrEmpty(Value) Then
                m_Track_TX = Value
                NotifyPropertyChanged("Track_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Track_TX) AndAlso Not Value.Equals(m_Track_TX) Then
                m_Track_TX = Value
                NotifyPropertyChanged("Track_TX")
            End If
        End Set
    End Property

    Private m_Total_Weight_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Same nullable rule as Shipment_ID; this setter does no rounding, so the weight is kept at
    ''' whatever precision was passed in.
    ''' </summary>
    Public Property [Total_Weight_NR]() As System.Nullable(Of Decimal)
        Get
            If m_Total_Weight_NR.HasValue Then
                Return m_Total_Weight_NR.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And m_Total_Weight_NR.HasValue = False Then
                m_Total_Weight_NR = Value
                NotifyPropertyChanged("Total_Weight_NR")
            ElseIf m_Total_Weight_NR.HasValue And Value.HasValue = False Then
                m_Total_Weight_NR = Value
                NotifyPropertyChanged("Total_Weight_NR")
            ElseIf Value.HasValue AndAlso m_Total_Weight_NR.HasValue AndAlso Not Value.Equals(m_Total_Weight_NR) Then
                m_Total_Weight_NR = Value
                NotifyPropertyChanged("Total_Weight_NR")
            End If
        End Set
    End Property

    Private m_Ship_ID_TX As String
    ''' <summary>
    ''' Same blank rule as Track_TX. Clearing a stored ID with either Nothing or "" notifies, and
    ''' the field then holds whichever of the two was passed.
    ''' </summary>
    Public Property [Ship_ID_TX]() As String
        Get
            Return m_Ship_ID_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ship_ID_TX) Then
                m_Ship_ID_TX = Value
                NotifyPropertyChanged("Ship_ID_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ship_ID_TX) And String.IsNullOrEmpty(Value) Then
                m_Ship_ID_TX = Value
                NotifyPropertyChanged("Ship_ID_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ship_ID_TX) AndAlso Not Value.Equals(m_Ship_ID_TX) Then
                m_Ship_ID_TX = Value
                NotifyPropertyChanged("Ship_ID_TX")
            End If
        End Set
    End Property

    Private m_Void_Ind_TX As String
    ''' <summary>
    ''' The setter neither trims nor normalises, so a change of case or of surrounding spaces counts
    ''' as a change and is stored as given.
    ''' </summary>
    Public Property [Void_Ind_TX]() As String
        Get
            Return m_Void_Ind_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Void_Ind_TX) Then
                m_Void_Ind_TX = Value
                NotifyPropertyChanged("Void_Ind_TX")
            ElseIf Not String.IsNullOrEmpty(m_Void_Ind_TX) And String.IsNullOrEmpty(Value) Then
                m_Void_Ind_TX = Value
                NotifyPropertyChanged("Void_Ind_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Void_Ind_TX) AndAlso Not Value.Equals(m_Void_Ind_TX) Then
                m_Void_Ind_TX = Value
                NotifyPropertyChanged("Void_Ind_TX")
            End If
        End Set
    End Property

    Private m_Ref_No_TX As String
    Public Property [Ref_No_TX]() As String
        Get
            Return m_Ref_No_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_No_TX) Then
                m_Ref_No_TX = Value
                NotifyPropertyChanged("Ref_No_TX")
            ElseIf Not String.IsNullOrEmpty(m_Ref_No_TX) And String.IsNullOrEmpty(Value) Then
                m_Ref_No_TX = Value
                NotifyPropertyChanged("Ref_No_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_No_TX) AndAlso Not Value.Equals(m_Ref_No_TX) Then
                m_Ref_No_TX = Value
                NotifyPropertyChanged("Ref_No_TX")
            End If
        End Set
    End Property

    Private m_Packages_NR As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Held as Decimal like the other numeric columns. The setter only checks for change, so any
    ''' Decimal value, fractional or negative, is accepted.
    ''' </summary>
    Public Property [Packages_NR]() As System.Nullable(Of Decimal)
        Get
            If m_Packages_NR.HasValue Then
                Return m_Packages_NR.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And m_Packages_NR.HasValue = False Then
                m_Packages_NR = Value
                NotifyPropertyChanged("Packages_NR")
            ElseIf m_Packages_NR.HasValue And Value.HasValue = False Then
                m_Packages_NR = Value
                NotifyPropertyChanged("Packages_NR")
            ElseIf Value.HasValue AndAlso m_Packages_NR.HasValue AndAlso Not Value.Equals(m_Packages_NR) Then
                m_Packages_NR = Value
                NotifyPropertyChanged("Packages_NR")
            End If
        End Set
    End Property

    Private m_Master_Ship_ID_TX As String
    Public Property [Master_Ship_ID_TX]() As String
        Get
            Return m_Master_Ship_ID_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Master_Ship_ID_TX) Then
                m_Master_Ship_ID_TX = Value
                NotifyPropertyChanged("Master_Ship_ID_TX")
            ElseIf Not String.IsNullOrEmpty(m_Master_Ship_ID_TX) And String.IsNullOrEmpty(Value) Then
                m_Master_Ship_ID_TX = Value
                NotifyPropertyChanged("Master_Ship_ID_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Master_Ship_ID_TX) AndAlso Not Value.Equals(m_Master_Ship_ID_TX) Then
                m_Master_Ship_ID_TX = Value
                NotifyPropertyChanged("Master_Ship_ID_TX")
            End If
        End Set
    End Property

    Private m_Package_Charge_NR As System.Nullable(Of Decimal)
    Public Property [Package_Charge_NR]() As System.Nullable(Of Decimal)
        Get
            If m_Package_Charge_NR.HasValue Then
                Return m_Package_Charge_NR.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And m_Package_Charge_NR.HasValue = False Then
                m_Package_Charge_NR = Value
                NotifyPropertyChanged("Package_Charge_NR")
            ElseIf m_Package_Charge_NR.HasValue And Value.HasValue = False Then
                m_Package_Charge_NR = Value
                NotifyPropertyChanged("Package_Charge_NR")
            ElseIf Value.HasValue AndAlso m_Package_Charge_NR.HasValue AndAlso Not Value.Equals(m_Package_Charge_NR) Then
                m_Package_Charge_NR = Value
                NotifyPropertyChanged("Package_Charge_NR")
            End If
        End Set
    End Property

    Private m_Package_Weight_NR As System.Nullable(Of Decimal)
    Public Property [Package_Weight_NR]() As System.Nullable(Of Decimal)
        Get
            If m_Package_Weight_NR.HasValue Then
                Return m_Package_Weight_NR.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And m_Package_Weight_NR.HasValue = False Then
                m_Package_Weight_NR = Value
                NotifyPropertyChanged("Package_Weight_NR")
            ElseIf m_Package_Weight_NR.HasValue And Value.HasValue = False Then
                m_Package_Weight_NR = Value
                NotifyPropertyChanged("Package_Weight_NR")
            ElseIf Value.HasValue AndAlso m_Package_Weight_NR.HasValue AndAlso Not Value.Equals(m_Package_Weight_NR) Then
                m_Package_Weight_NR = Value
                NotifyPropertyChanged("Package_Weight_NR")
            End If
        End Set
    End Property

    Private m_Ref_Ship_CD As String
    ''' <summary>
    ''' LoadDefaults copies this from the parent invoice when one is present; otherwise it keeps
    ''' whatever value it already held.
    ''' </summary>
    Public Property [Ref_Ship_CD]() As String
        Get
            Return m_Ref_Ship_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Ship_CD) Then
                m_Ref_Ship_CD = Value
                NotifyPropertyChanged("Ref_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Ship_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Ship_CD = Value
                NotifyPropertyChanged("Ref_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Ref_Ship_CD) AndAlso Not Value.Equals(m_Ref_Ship_CD) Then
                m_Ref_Ship_CD = Value
                NotifyPropertyChanged("Ref_Ship_CD")
            End If
        End Set
    End Property

    Private m_Web_Link_ID As System.Nullable(Of Decimal)
    Public Property [Web_Link_ID]() As System.Nullable(Of Decimal)
        Get
            If m_Web_Link_ID.HasValue Then
                Return m_Web_Link_ID.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And m_Web_Link_ID.HasValue = False Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf m_Web_Link_ID.HasValue And Value.HasValue = False Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Value.HasValue AndAlso m_Web_Link_ID.HasValue AndAlso Not Value.Equals(m_Web_Link_ID) Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            End If
        End Set
    End Property

    Private m_Creat_DT As System.Nullable(Of Date)
    ''' <summary>
    ''' Dates are compared with Equals on the full date and time, so a change in the time of day
    ''' alone still counts as a change and notifies.
    ''' </summary>
    Public Property [Creat_DT]() As System.Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue Then
                Return m_Creat_DT.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property

    Private m_Creat_BY As String
    Public Property [Creat_BY]() As String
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

    Private m_Mod_DT As System.Nullable(Of Date)
    Public Property [Mod_DT]() As System.Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue Then
                Return m_Mod_DT.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property

    Private m_Mod_BY As String
    Public Property [Mod_BY]() As String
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

    Private m_Activ_YN As String
    ''' <summary>
    ''' LoadDefaults sets this to "Y". Under the blank rule, assigning "" over Nothing is ignored,
    ''' while assigning "" over "Y" stores "" and notifies.
    ''' </summary>
    Public Property [Activ_YN]() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property

    Private m_Invoice_Web_Link_ID As System.Nullable(Of Decimal)
    Public Property [Invoice_Web_Link_ID]() As System.Nullable(Of Decimal)
        Get
            If m_Invoice_Web_Link_ID.HasValue Then
                Return m_Invoice_Web_Link_ID.Value
            Else
                Return Nothing
            End If


        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And m_Invoice_Web_Link_ID.HasValue = False Then
                m_Invoice_Web_Link_ID = Value
                NotifyPropertyChanged("Invoice_Web_Link_ID")
            ElseIf m_Invoice_Web_Link_ID.HasValue And Value.HasValue = False Then
                m_Invoice_Web_Link_ID = Value
                NotifyPropertyChanged("Invoice_Web_Link_ID")
            ElseIf Value.HasValue AndAlso m_Invoice_Web_Link_ID.HasValue AndAlso Not Value.Equals(m_Invoice_Web_Link_ID) Then
                m_Invoice_Web_Link_ID = Value
                NotifyPropertyChanged("Invoice_Web_Link_ID")
            End If
        End Set
    End Property

    Private m_Web_Ship_CD As String
    Public Property [Web_Ship_CD]() As String
        Get
            Return m_Web_Ship_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Web_Ship_CD) Then
                m_Web_Ship_CD = Value
                NotifyPropertyChanged("Web_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(m_Web_Ship_CD) And String.IsNullOrEmpty(Value) Then
                m_Web_Ship_CD = Value
                NotifyPropertyChanged("Web_Ship_CD")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Web_Ship_CD) AndAlso Not Value.Equals(m_Web_Ship_CD) Then
                m_Web_Ship_CD = Value
                NotifyPropertyChanged("Web_Ship_CD")
            End If
        End Set
    End Property

#End Region
#Region "Public Original Properties"
    ''' <summary>
    ''' Baseline values written only by AcceptChanges and exposed read-only. They stay Nothing until
    ''' the first AcceptChanges, including on objects built by either constructor or by GetClone.
    ''' </summary>
    Private m_OrgShipment_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalShipment_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgShipment_ID
        End Get
    End Property

    Private m_OrgInvoice_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalInvoice_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_ID
        End Get
    End Property

    Private m_OrgTotal_Charge_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalTotal_Charge_NR]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTotal_Charge_NR
        End Get
    End Property

    Private m_OrgTrack_TX As String
    Public ReadOnly Property [OriginalTrack_TX]() As String
        Get
            Return m_OrgTrack_TX
        End Get
    End Property

    Private m_OrgTotal_Weight_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalTotal_Weight_NR]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgTotal_Weight_NR
        End Get
    End Property

    Private m_OrgShip_ID_TX As String
    Public ReadOnly Property [OriginalShip_ID_TX]() As String
        Get
            Return m_OrgShip_ID_TX
        End Get
    End Property

    Private m_OrgVoid_Ind_TX As String
    Public ReadOnly Property [OriginalVoid_Ind_TX]() As String
        Get
            Return m_OrgVoid_Ind_TX
        End Get
    End Property

    Private m_OrgRef_No_TX As String
    Public ReadOnly Property [OriginalRef_No_TX]() As String
        Get
            Return m_OrgRef_No_TX
        End Get
    End Property

    Private m_OrgPackages_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalPackages_NR]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPackages_NR
        End Get
    End Property

    Private m_OrgMaster_Ship_ID_TX As String
    Public ReadOnly Property [OriginalMaster_Ship_ID_TX]() As String
        Get
            Return m_OrgMaster_Ship_ID_TX
        End Get
    End Property

    Private m_OrgPackage_Charge_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalPackage_Charge_NR]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPackage_Charge_NR
        End Get
    End Property

    Private m_OrgPackage_Weight_NR As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalPackage_Weight_NR]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPackage_Weight_NR
        End Get
    End Property

    Private m_OrgRef_Ship_CD As String
    Public ReadOnly Property [OriginalRef_Ship_CD]() As String
        Get
            Return m_OrgRef_Ship_CD
        End Get
    End Property

    Private m_OrgWeb_Link_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalWeb_Link_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property

    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Public ReadOnly Property [OriginalCreat_DT]() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Private m_OrgCreat_BY As String
    Public ReadOnly Property [OriginalCreat_BY]() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Private m_OrgMod_DT As System.Nullable(Of Date)
    Public ReadOnly Property [OriginalMod_DT]() As System.Nullable(Of Date)
        Get
            Return m_OrgMod_DT
        End Get
    End Property

    Private m_OrgMod_BY As String
    Public ReadOnly Property [OriginalMod_BY]() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property

    Private m_OrgActiv_YN As String
    Public ReadOnly Property [OriginalActiv_YN]() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Private m_OrgInvoice_Web_Link_ID As System.Nullable(Of Decimal)
    Public ReadOnly Property [OriginalInvoice_Web_Link_ID]() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInvoice_Web_Link_ID
        End Get
    End Property

    Private m_OrgWeb_Ship_CD As String
    Public ReadOnly Property [OriginalWeb_Ship_CD]() As String
        Get
            Return m_OrgWeb_Ship_CD
        End Get
    End Property
#End Region
#Region " Old Properties used by BeginEdit/CancelEdit "

    ''' <summary>
    ''' Rollback copies written only by BeginEdit and read only by CancelEdit.
    ''' </summary>
    Private m_OldShipment_ID As System.Nullable(Of Decimal)
    Private m_OldInvoice_ID As System.Nullable(Of Decimal)
    Private m_OldTotal_Charge_NR As System.Nullable(Of Decimal)
    Private m_OldTrack_TX As String
    Private m_OldTotal_Weight_NR As System.Nullable(Of Decimal)
    Private m_OldShip_ID_TX As String
    Private m_OldVoid_Ind_TX As String
    Private m_OldRef_No_TX As String
    Private m_OldPackages_NR As System.Nullable(Of Decimal)
    Private m_OldMaster_Ship_ID_TX As String
    Private m_OldPackage_Charge_NR As System.Nullable(Of Decimal)
    Private m_OldPackage_Weight_NR As System.Nullable(Of Decimal)
    Private m_OldRef_Ship_CD As String
    Private m_OldWeb_Link_ID As System.Nullable(Of Decimal)
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldInvoice_Web_Link_ID As System.Nullable(Of Decimal)
    Private m_OldWeb_Ship_CD As String

#End Region
#Region " Public PK Id Property for lookups "

    ''' <summary>
    ''' Shipment_ID boxed as Object for lookups. A shipment without an ID boxes to Nothing here.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Shipment_ID
        End Get
    End Property

#End Region

#Region "Data Transfer Methods"
    ''' <summary>
    ''' Load object data from dtoShipments
    ''' </summary>
    ''' <param name="dto"></param>
    ''' <remarks></remarks>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoShipments)
        'This is just a convenience over called the method directly
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Load object data from dtoShipments
    ''' </summary>
    ''' <param name="dto"></param>
    ''' <param name="Accept">
    ''' If true, then HasChanges and IsNew properties are false 
    ''' as there have been no changes since loading.
    ''' </param>
    ''' <remarks></remarks>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoShipments, ByVal Accept As Boolean)
        ' The column assignments sit between the inherited StartDataLoad and EndDataLoad calls.
        ' AcceptChanges runs only after EndDataLoad, so the baseline is taken once every column
        ' has been loaded.
        StartDataLoad()
        'Save the dto
        m_Dto = dto
        'Now load public properties from current dto as the currently stored record
        'Set the Guid
        Me.DtoGUID = dto.DtoGUID
        'Set the isDeleted flag
        Me.IsDeleted = dto.IsDeleted

        ' Columns go through the property setters, not the fields, so the change rules apply. A
        ' column equal to the value already held raises nothing, and a "" in the dto over a
        ' Nothing field leaves the field Nothing. On a reused object, any column that is null in
        ' the dto clears the earlier value.
        Me.Shipment_ID = dto.Shipment_ID
        Me.Invoice_ID = dto.Invoice_ID
        Me.Total_Charge_NR = dto.Total_Charge_NR
        Me.Track_TX = dto.Track_TX
        Me.Total_Weight_NR = dto.Total_Weight_NR
        Me.Ship_ID_TX = dto.Ship_ID_TX
        Me.Void_Ind_TX = dto.Void_Ind_TX
        Me.Ref_No_TX = dto.Ref_No_TX
        Me.Packages_NR = dto.Packages_NR
        Me.Master_Ship_ID_TX = dto.Master_Ship_ID_TX
        Me.Package_Charge_NR = dto.Package_Charge_NR
        Me.Package_Weight_NR = dto.Package_Weight_NR
        Me.Ref_Ship_CD = dto.Ref_Ship_CD
        Me.Web_Link_ID = dto.Web_Link_ID
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Invoice_Web_Link_ID = dto.Invoice_Web_Link_ID
        Me.Web_Ship_CD = dto.Web_Ship_CD
        EndDataLoad()
        'Set the current data as the original data
        If Accept Then
            ' With Accept set, the Org fields are made equal to the loaded values, so each
            ' Original property matches its current property right after loading. With Accept
            ' False, the Org fields keep whatever they held before.
            AcceptChanges()
        End If
        'Load any dto children
        LoadDataInChildDtos()
    End Sub

    ''' <summary>
    ''' Get a data copy of type dtoShipments populated with the current
    ''' values from this object and its child objects
    ''' </summary>
    ''' <returns>dtoShipments</returns>
    ''' <remarks></remarks>
    Public Function GetDto() As dtoShipments
        ' Each call builds a new dto and stores it in m_Dto, replacing the dto that
        ' LoadDataFromDto saved.
        m_Dto = New dtoShipments

        'Set the Guid
        m_Dto.DtoGUID = Me.DtoGUID
        'Set the isDeleted flag
        m_Dto.IsDeleted = Me.IsDeleted

        'If this is a new record, set the isInserted flag
        'so the proc called to save this record will do an insert
        If Me.IsInserted Then
            ' IsInserted takes priority over HasChanges, so a new record with edits is flagged for
            ' insert only. A record with neither flag leaves both at the dto's own defaults.
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            'Otherwise, set the HasChanges flag so the proc called
            'to save this record will do an update
            m_Dto.HasChanges = True
        End If

        ' Current values, not Org values, are copied through the public getters, so Nothing and
        ' empty strings pass through exactly as stored.
        m_Dto.Shipment_ID = Me.Shipment_ID
        m_Dto.Invoice_ID = Me.Invoice_ID
        m_Dto.Total_Charge_NR = Me.Total_Charge_NR
        m_Dto.Track_TX = Me.Track_TX
        m_Dto.Total_Weight_NR = Me.Total_Weight_NR
        m_Dto.Ship_ID_TX = Me.Ship_ID_TX
        m_Dto.Void_Ind_TX = Me.Void_Ind_TX
        m_Dto.Ref_No_TX = Me.Ref_No_TX
        m_Dto.Packages_NR = Me.Packages_NR
        m_Dto.Master_Ship_ID_TX = Me.Master_Ship_ID_TX
        m_Dto.Package_Charge_NR = Me.Package_Charge_NR
        m_Dto.Package_Weight_NR = Me.Package_Weight_NR
        m_Dto.Ref_Ship_CD = Me.Ref_Ship_CD
        m_Dto.Web_Link_ID = Me.Web_Link_ID
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Invoice_Web_Link_ID = Me.Invoice_Web_Link_ID
        m_Dto.Web_Ship_CD = Me.Web_Ship_CD

        'Get data from any dto children
        Me.GetChildDtos()

        ' Child dtos are gathered after all columns are set, into the same m_Dto that is returned
        ' here.
        Return m_Dto
    End Function


    ''' <summary>
    ''' Makes a detached copy through the parameterless constructor, so Selected starts False and
    ''' LoadNew runs first. Only the column values are copied. DtoGUID, IsDeleted, ParentList,
    ''' Selected and the Org and Old snapshots are not carried over.
    ''' </summary>
    Public Function GetClone() As Shipments
        ' instantiate business object 
        Dim tmpObj As Shipments = New Shipments

        ' For each property copy the current value Not the original
        ' to the new instance of the object.
        tmpObj.Shipment_ID = Me.Shipment_ID
        ' The clone's setters apply their change rules against whatever the constructor left. If
        ' the source holds "" where the clone holds Nothing, the clone keeps Nothing; if the
        ' source holds Nothing where the clone already has a value, that value is cleared.
        tmpObj.Invoice_ID = Me.Invoice_ID
        tmpObj.Total_Charge_NR = Me.Total_Charge_NR
        tmpObj.Track_TX = Me.Track_TX
        tmpObj.Total_Weight_NR = Me.Total_Weight_NR
        tmpObj.Ship_ID_TX = Me.Ship_ID_TX
        tmpObj.Void_Ind_TX = Me.Void_Ind_TX
        tmpObj.Ref_No_TX = Me.Ref_No_TX
        tmpObj.Packages_NR = Me.Packages_NR
        tmpObj.Master_Ship_ID_TX = Me.Master_Ship_ID_TX
        tmpObj.Package_Charge_NR = Me.Package_Charge_NR
        tmpObj.Package_Weight_NR = Me.Package_Weight_NR
        tmpObj.Ref_Ship_CD = Me.Ref_Ship_CD
        tmpObj.Web_Link_ID = Me.Web_Link_ID
        tmpObj.Creat_DT = Me.Creat_DT
        tmpObj.Creat_BY = Me.Creat_BY
        tmpObj.Mod_DT = Me.Mod_DT
        tmpObj.Mod_BY = Me.Mod_BY
        tmpObj.Activ_YN = Me.Activ_YN
        tmpObj.Invoice_Web_Link_ID = Me.Invoice_Web_Link_ID
        tmpObj.Web_Ship_CD = Me.Web_Ship_CD

        Return tmpObj
    End Function


#End Region
    ''' <summary>
    ''' Most recent dto: LoadDataFromDto sets it to the dto passed in, and GetDto sets it to the one
    ''' it builds.
    ''' </summary>
    Dim m_Dto As PosCommon.dtoShipments
End Class
