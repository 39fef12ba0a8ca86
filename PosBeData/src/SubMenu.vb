' Keeps one sub-menu row as a business object with three copies of every column: the current
' value, an Old copy taken when an edit starts, and an Org copy taken when changes are accepted.
' Data comes in through LoadDataFromDto, which sends each dto column through the property setters
' between StartDataLoad and EndDataLoad and then, by default, calls AcceptChanges so the Org
' copies match what was loaded. GetDto goes the other way, building a fresh dtoSubMenu from the
' current values and the row-state flags, then calling GetChildDtos. BeginEdit and CancelEdit
' share the m_Editing flag to snapshot and restore the Old copies, and CancelEdit also takes a new
' object out of its SubMenuCollection. Every setter raises NotifyPropertyChanged only on a real
' change, and text setters treat Nothing and the empty string as the same value.
Imports System
Imports System.ComponentModel
Imports System.Linq

Imports GalriVik
Imports PosCommon

#Region " SubMenu Object "

Public Class SubMenu
    Inherits BaseBizDataObject
#Region " Fields "

    ''' <summary>
    ''' Identity carried to and from the dto; GetClone gives each clone a new one instead of copying
    ''' it.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the dto last passed to LoadDataFromDto or last built by GetDto; each GetDto call
    ''' replaces it with a new instance.
    ''' </summary>
    Private m_Dto As dtoSubMenu
#Region " PkFields "

    ''' <summary>
    ''' Key column; PkId reads it through the SubMenu_ID property.
    ''' </summary>
    Private m_SubMenu_ID As System.Nullable(Of Decimal)
#End Region

    ''' <summary>
    ''' Current values: the property getters read these, the setters write them, and AcceptChanges
    ''' and BeginEdit copy from them.
    ''' </summary>
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Menu_ID As System.Nullable(Of Decimal)
    Private m_MenuItem_ID As System.Nullable(Of Decimal)
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_ImageUrl_TX As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Color_TX As String
    Private m_Control_Name_TX As String
    Private m_Sub_Menu_Header_ID As System.Nullable(Of Decimal)

    'These fields hold the values from before an edit, restored by CancelEdit
    Private m_OldSubMenu_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Until BeginEdit first runs these stay Nothing; CancelEdit only copies them back while
    ''' m_Editing is True, so they are never restored without a snapshot.
    ''' </summary>
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldMenu_ID As System.Nullable(Of Decimal)
    Private m_OldMenuItem_ID As System.Nullable(Of Decimal)
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldImageUrl_TX As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldColor_TX As String
    Private m_OldControl_Name_TX As String
    Private m_OldSub_Menu_Header_ID As System.Nullable(Of Decimal)

    'These fields hold the original values of property fields
    Private m_OrgSubMenu_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Only AcceptChanges writes these and only the Original properties read them, so after
    ''' LoadDataFromDto with Accept = False they still hold the previous baseline, which is Nothing
    ''' for an object that was never accepted.
    ''' </summary>
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgMenu_ID As System.Nullable(Of Decimal)
    Private m_OrgMenuItem_ID As System.Nullable(Of Decimal)
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgImageUrl_TX As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgColor_TX As String
    Private m_OrgControl_Name_TX As String
    Private m_OrgSub_Menu_Header_ID As System.Nullable(Of Decimal)

#End Region 'Fields


    ''' <summary>
    ''' Owning collection, or Nothing; CancelEdit uses it to drop an unsaved object from the list.
    ''' </summary>
    Friend m_ParentList As SubMenuCollection

#Region " Constructors "

    ''' <summary>
    ''' GetClone uses this constructor, so a clone starts from the same LoadNew state as any new
    ''' object.
    ''' </summary>
    Sub New()

        Me.LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the backing fields directly, so no NotifyPropertyChanged fires, the empty-string
    ''' rules of the setters do not apply, LoadNew is not called, and the Org and Old copies stay
    ''' Nothing until AcceptChanges or BeginEdit.
    ''' </summary>
    Sub New(ByVal nSubMenu_ID As System.Nullable(Of Decimal), _
                 ByVal nStore_ID As System.Nullable(Of Decimal), _
                 ByVal nMenu_ID As System.Nullable(Of Decimal), _
                 ByVal nMenuItem_ID As System.Nullable(Of Decimal), _
                 ByVal nItem_ID As System.Nullable(Of Decimal), _
                 ByVal nName_TX As String, _
                 ByVal nImageUrl_TX As String, _
                 ByVal nCreat_DT As System.Nullable(Of Date), _
                 ByVal nCreat_BY As String, _
                 ByVal nMod_DT As System.Nullable(Of Date), _
                 ByVal nMod_BY As String, _
                 ByVal nActiv_YN As String, _
                 ByVal nColor_TX As String, _
                 ByVal nControl_Name_TX As String, _
                 ByVal nSub_Menu_Header_ID As System.Nullable(Of Decimal))

        m_SubMenu_ID = nSubMenu_ID
        m_Store_ID = nStore_ID
        m_Menu_ID = nMenu_ID
        m_MenuItem_ID = nMenuItem_ID
        m_Item_ID = nItem_ID
        m_Name_TX = nName_TX
        m_ImageUrl_TX = nImageUrl_TX
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Color_TX = nColor_TX
        m_Control_Name_TX = nControl_Name_TX
        m_Sub_Menu_Header_ID = nSub_Menu_Header_ID

    End Sub

#End Region 'Constructors

    ''' <summary>
    ''' Makes the current values the new baseline: afterwards each Original property returns the
    ''' same value as its current property, e.g. Name_TX "Drinks" gives OriginalName_TX "Drinks".
    ''' The Org copies are filled before MyBase.AcceptChanges runs.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgSubMenu_ID = m_SubMenu_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgMenu_ID = m_Menu_ID
        m_OrgMenuItem_ID = m_MenuItem_ID
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgImageUrl_TX = m_ImageUrl_TX
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgColor_TX = m_Color_TX
        m_OrgControl_Name_TX = m_Control_Name_TX
        m_OrgSub_Menu_Header_ID = m_Sub_Menu_Header_ID
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' The snapshot is taken only when no edit is in progress, so nested calls keep the first one:
    ''' BeginEdit, Name_TX "A" to "B", BeginEdit again, then CancelEdit brings back "A", not "B".
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            m_OldSubMenu_ID = m_SubMenu_ID
            m_OldStore_ID = m_Store_ID
            m_OldMenu_ID = m_Menu_ID
            m_OldMenuItem_ID = m_MenuItem_ID
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldImageUrl_TX = m_ImageUrl_TX
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldColor_TX = m_Color_TX
            m_OldControl_Name_TX = m_Control_Name_TX
            m_OldSub_Menu_Header_ID = m_Sub_Menu_Header_ID
        End If

        m_Editing = True

    End Sub

    ''' <summary>
    ''' The restore writes backing fields directly, so bound listeners get no NotifyPropertyChanged
    ''' for the reverted columns.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        If m_Editing Then
            m_SubMenu_ID = m_OldSubMenu_ID
            m_Store_ID = m_OldStore_ID
            m_Menu_ID = m_OldMenu_ID
            m_MenuItem_ID = m_OldMenuItem_ID
            m_Item_ID = m_OldItem_ID
            m_Name_TX = m_OldName_TX
            m_ImageUrl_TX = m_OldImageUrl_TX
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Color_TX = m_OldColor_TX
            m_Control_Name_TX = m_OldControl_Name_TX
            m_Sub_Menu_Header_ID = m_OldSub_Menu_Header_ID
        End If

        ' This runs whether or not an edit was open, so cancelling on a new object that belongs to
        ' a collection always removes it from that collection.
        If m_NewObject And (m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If

        ' Closing the edit here means the next BeginEdit takes a fresh snapshot.
        m_Editing = False
    End Sub

#Region " Public Properties "

    ''' <summary>
    ''' Public setter lets any caller attach or detach the owner; with Nothing, CancelEdit skips the
    ''' removal.
    ''' </summary>
    Public Property ParentList() As SubMenuCollection
        Get
            Return m_ParentList
        End Get
        Set(value As SubMenuCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Plain assignment with no change notification and no equality check.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property
#Region " PkFields "

    ''' <summary>
    ''' The getter returns Nothing when there is no value and otherwise the same value, so it
    ''' behaves like returning the field.
    ''' </summary>
    Public Property SubMenu_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_SubMenu_ID.HasValue Then
                Return Nothing
            Else
                Return m_SubMenu_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' The three branches cover Nothing to a value, a value to Nothing, and one value to a
            ' different one; Nothing to Nothing and equal values fall through with no assignment
            ' and no event. Example: 5 to 5 does nothing, 5 to Nothing fires once.
            If Value.HasValue And Not m_SubMenu_ID.HasValue Then
                m_SubMenu_ID = Value
                NotifyPropertyChanged("SubMenu_ID")
            Else
                If m_SubMenu_ID.HasValue And Not Value.HasValue Then
                    m_SubMenu_ID = Value
                    NotifyPropertyChanged("SubMenu_ID")
                Else
                    ' Decimal equality compares numbers, not scale: holding 5.0 and setting 5.00
                    ' counts as equal, so the field keeps 5.0 and no event fires.
                    If Value.HasValue AndAlso m_SubMenu_ID.HasValue AndAlso Not Value.Equals(m_SubMenu_ID) Then
                        m_SubMenu_ID = Value
                        NotifyPropertyChanged("SubMenu_ID")
                    End If
                End If
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Same change-only rule as SubMenu_ID; a value that is equal, or Nothing over Nothing, leaves
    ''' the field and raises nothing.
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return m_Store_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            Else
                If m_Store_ID.HasValue And Not Value.HasValue Then
                    m_Store_ID = Value
                    NotifyPropertyChanged("Store_ID")
                Else
                    If Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                        m_Store_ID = Value
                        NotifyPropertyChanged("Store_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-branch rule as the other Decimal columns.
    ''' </summary>
    Public Property Menu_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Menu_ID.HasValue Then
                Return Nothing
            Else
                Return m_Menu_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Menu_ID.HasValue Then
                m_Menu_ID = Value
                NotifyPropertyChanged("Menu_ID")
            Else
                If m_Menu_ID.HasValue And Not Value.HasValue Then
                    m_Menu_ID = Value
                    NotifyPropertyChanged("Menu_ID")
                Else
                    If Value.HasValue AndAlso m_Menu_ID.HasValue AndAlso Not Value.Equals(m_Menu_ID) Then
                        m_Menu_ID = Value
                        NotifyPropertyChanged("Menu_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-branch rule; only a real change assigns and notifies.
    ''' </summary>
    Public Property MenuItem_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_MenuItem_ID.HasValue Then
                Return Nothing
            Else
                Return m_MenuItem_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_MenuItem_ID.HasValue Then
                m_MenuItem_ID = Value
                NotifyPropertyChanged("MenuItem_ID")
            Else
                If m_MenuItem_ID.HasValue And Not Value.HasValue Then
                    m_MenuItem_ID = Value
                    NotifyPropertyChanged("MenuItem_ID")
                Else
                    If Value.HasValue AndAlso m_MenuItem_ID.HasValue AndAlso Not Value.Equals(m_MenuItem_ID) Then
                        m_MenuItem_ID = Value
                        NotifyPropertyChanged("MenuItem_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-branch rule as the other Decimal columns.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Item_ID.HasValue Then
                Return Nothing
            Else
                Return m_Item_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            Else
                If m_Item_ID.HasValue And Not Value.HasValue Then
                    m_Item_ID = Value
                    NotifyPropertyChanged("Item_ID")
                Else
                    If Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
                        m_Item_ID = Value
                        NotifyPropertyChanged("Item_ID")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' String.IsNullOrEmpty makes Nothing and "" look alike, so moving between them does nothing:
    ''' setting "" while the field is Nothing leaves Nothing in place and raises no event.
    ''' </summary>
    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            Else
                If Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(Value) Then
                    m_Name_TX = Value
                    NotifyPropertyChanged("Name_TX")
                Else
                    ' String.Equals is ordinal and case-sensitive, so "Pizza" to "pizza" counts as
                    ' a change and notifies.
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                        m_Name_TX = Value
                        NotifyPropertyChanged("Name_TX")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same text rule as Name_TX: Nothing and "" are interchangeable and only a differing non-empty
    ''' string replaces a non-empty one.
    ''' </summary>
    Public Property ImageUrl_TX() As String
        Get
            Return m_ImageUrl_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_ImageUrl_TX) Then
                m_ImageUrl_TX = Value
                NotifyPropertyChanged("ImageUrl_TX")
            Else
                If Not String.IsNullOrEmpty(m_ImageUrl_TX) And String.IsNullOrEmpty(Value) Then
                    m_ImageUrl_TX = Value
                    NotifyPropertyChanged("ImageUrl_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_ImageUrl_TX) AndAlso Not Value.Equals(m_ImageUrl_TX) Then
                        m_ImageUrl_TX = Value
                        NotifyPropertyChanged("ImageUrl_TX")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Date equality compares ticks and ignores Kind, so the same instant with a different Kind
    ''' raises no event and keeps the old Kind.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return m_Creat_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            Else
                If m_Creat_DT.HasValue And Not Value.HasValue Then
                    m_Creat_DT = Value
                    NotifyPropertyChanged("Creat_DT")
                Else
                    If Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                        m_Creat_DT = Value
                        NotifyPropertyChanged("Creat_DT")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same text rule as Name_TX.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            Else
                If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
                    m_Creat_BY = Value
                    NotifyPropertyChanged("Creat_BY")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                        m_Creat_BY = Value
                        NotifyPropertyChanged("Creat_BY")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same rule as Creat_DT, including the tick-only comparison.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return m_Mod_DT.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            Else
                If m_Mod_DT.HasValue And Not Value.HasValue Then
                    m_Mod_DT = Value
                    NotifyPropertyChanged("Mod_DT")
                Else
                    If Value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not Value.Equals(m_Mod_DT) Then
                        m_Mod_DT = Value
                        NotifyPropertyChanged("Mod_DT")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same text rule as Name_TX.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            Else
                If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
                    m_Mod_BY = Value
                    NotifyPropertyChanged("Mod_BY")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                        m_Mod_BY = Value
                        NotifyPropertyChanged("Mod_BY")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Any string is accepted; the setter checks only for emptiness and equality, not for
    ''' particular letters.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            Else
                If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
                    m_Activ_YN = Value
                    NotifyPropertyChanged("Activ_YN")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                        m_Activ_YN = Value
                        NotifyPropertyChanged("Activ_YN")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stored as given, with no format check; only the text change rule applies.
    ''' </summary>
    Public Property Color_TX() As String
        Get
            Return m_Color_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Color_TX) Then
                m_Color_TX = Value
                NotifyPropertyChanged("Color_TX")
            Else
                If Not String.IsNullOrEmpty(m_Color_TX) And String.IsNullOrEmpty(Value) Then
                    m_Color_TX = Value
                    NotifyPropertyChanged("Color_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Color_TX) AndAlso Not Value.Equals(m_Color_TX) Then
                        m_Color_TX = Value
                        NotifyPropertyChanged("Color_TX")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same text rule as Name_TX.
    ''' </summary>
    Public Property Control_Name_TX() As String
        Get
            Return m_Control_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Control_Name_TX) Then
                m_Control_Name_TX = Value
                NotifyPropertyChanged("Control_Name_TX")
            Else
                If Not String.IsNullOrEmpty(m_Control_Name_TX) And String.IsNullOrEmpty(Value) Then
                    m_Control_Name_TX = Value
                    NotifyPropertyChanged("Control_Name_TX")
                Else
                    If Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Control_Name_TX) AndAlso Not Value.Equals(m_Control_Name_TX) Then
                        m_Control_Name_TX = Value
                        NotifyPropertyChanged("Control_Name_TX")
                    End If
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Same three-branch rule as the other Decimal columns.
    ''' </summary>
    Public Property Sub_Menu_Header_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Sub_Menu_Header_ID.HasValue Then
                Return Nothing
            Else
                Return m_Sub_Menu_Header_ID.Value
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Sub_Menu_Header_ID.HasValue Then
                m_Sub_Menu_Header_ID = Value
                NotifyPropertyChanged("Sub_Menu_Header_ID")
            Else
                If m_Sub_Menu_Header_ID.HasValue And Not Value.HasValue Then
                    m_Sub_Menu_Header_ID = Value
                    NotifyPropertyChanged("Sub_Menu_Header_ID")
                Else
                    If Value.HasValue AndAlso m_Sub_Menu_Header_ID.HasValue AndAlso Not Value.Equals(m_Sub_Menu_Header_ID) Then
                        m_Sub_Menu_Header_ID = Value
                        NotifyPropertyChanged("Sub_Menu_Header_ID")
                    End If
                End If
            End If
        End Set
    End Property



#Region " Original Values "

    ''' <summary>
    ''' Comparing each Original property with its current one shows whether that column changed
    ''' since the last AcceptChanges.
    ''' </summary>
    Public ReadOnly Property OriginalSubMenu_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSubMenu_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMenu_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMenu_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMenuItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMenuItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalImageUrl_TX() As String
        Get
            Return m_OrgImageUrl_TX
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property

    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property

    Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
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

    Public ReadOnly Property OriginalColor_TX() As String
        Get
            Return m_OrgColor_TX
        End Get
    End Property

    Public ReadOnly Property OriginalControl_Name_TX() As String
        Get
            Return m_OrgControl_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSub_Menu_Header_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSub_Menu_Header_ID
        End Get
    End Property


#End Region
#End Region

    ''' <summary>
    ''' Boxes SubMenu_ID, so an object with no key yet gives Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.SubMenu_ID
        End Get
    End Property
#Region " Load and Get Dto "

    ''' <summary>
    ''' Defaults Accept to True, so a plain load leaves no column counted as changed.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoSubMenu)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoSubMenu, ByVal Accept As Boolean)
        'don't allow set inside load from dto
        Me.StartDataLoad()
        ' m_Dto is set to the incoming dto before any property is assigned.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Going through the setters means their rules hold during loading: reloading over held
        ' values only replaces the ones that differ, and an empty string in the dto over a Nothing
        ' field leaves Nothing.
        Me.SubMenu_ID = dto.SubMenu_ID
        Me.Store_ID = dto.Store_ID
        Me.Menu_ID = dto.Menu_ID
        Me.MenuItem_ID = dto.MenuItem_ID
        Me.Item_ID = dto.Item_ID
        Me.Name_TX = dto.Name_TX
        Me.ImageUrl_TX = dto.ImageUrl_TX
        Me.Creat_DT = dto.Creat_DT
        Me.Creat_BY = dto.Creat_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Activ_YN = dto.Activ_YN
        Me.Color_TX = dto.Color_TX
        Me.Control_Name_TX = dto.Control_Name_TX
        Me.Sub_Menu_Header_ID = dto.Sub_Menu_Header_ID
        ' Loading ends before AcceptChanges so the baseline is taken only after every column has
        ' been assigned.
        Me.EndDataLoad()
        ' With Accept = False the Org copies keep their earlier values, so freshly loaded columns
        ' show up as differences from the Original properties.
        If Accept Then
            Me.AcceptChanges()
        End If
        ' Runs last and whether or not Accept was True.
        Me.LoadDataInChildDtos()

    End Sub


    ''' <summary>
    ''' Builds a new dto on every call; a dto returned by an earlier call is not written to here.
    ''' </summary>
    Public Function GetDto() As dtoSubMenu

        m_Dto = New dtoSubMenu
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted wins: an inserted row never sets HasChanges in the dto, even when HasChanges
        ' is True. A Nothing flag counts as False, so IsInserted Nothing with HasChanges True
        ' gives dto.HasChanges True, and flags that are False leave the dto's own values
        ' untouched.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.SubMenu_ID = Me.SubMenu_ID
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Menu_ID = Me.Menu_ID
        m_Dto.MenuItem_ID = Me.MenuItem_ID
        m_Dto.Item_ID = Me.Item_ID
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.ImageUrl_TX = Me.ImageUrl_TX
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Color_TX = Me.Color_TX
        m_Dto.Control_Name_TX = Me.Control_Name_TX
        m_Dto.Sub_Menu_Header_ID = Me.Sub_Menu_Header_ID

        ' Called once m_Dto holds all of this object's columns.
        Me.GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' The clone gets the columns only, including the same SubMenu_ID key; IsDeleted, IsInserted,
    ''' HasChanges, ParentList and the Old and Org copies are not carried over. The values pass
    ''' through the setters, so an empty string in the source becomes Nothing in the clone.
    ''' </summary>
    Public Function GetClone() As SubMenu
        'Get copy of this object where the properties of this object are also properties of the clone
        Dim clone As New SubMenu
        ' A new GUID gives the clone its own identity when it is turned into a dto.
        clone.DtoGUID = Guid.NewGuid
        clone.SubMenu_ID = SubMenu_ID
        clone.Store_ID = Store_ID
        clone.Menu_ID = Menu_ID
        clone.MenuItem_ID = MenuItem_ID
        clone.Item_ID = Item_ID
        clone.Name_TX = Name_TX
        clone.ImageUrl_TX = ImageUrl_TX
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        clone.Color_TX = Color_TX
        clone.Control_Name_TX = Control_Name_TX
        clone.Sub_Menu_Header_ID = Sub_Menu_Header_ID
        Return clone
    End Function


#End Region


End Class
#End Region ' SubMenu Object
