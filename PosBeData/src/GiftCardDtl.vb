' Holds one gift card detail row as a business object derived from GalriVik.BaseBizDataObject,
' with a backing field for each column plus two snapshot sets of the same columns. Data comes in
' through LoadDataFromDto, which copies a dtoGiftCardDtl through the property setters and by
' default then calls AcceptChanges, or through the constructors. It goes out through GetDto, which
' builds a fresh dto carrying the insert, change and delete flags. BeginEdit and CancelEdit save
' and restore the m_Old fields, while AcceptChanges copies the current values into the m_Org
' fields that the Original properties expose. Each setter stores a value and raises
' NotifyPropertyChanged only when it really differs from the stored one.
Imports GalriVik
Imports PosCommon


''' <summary>
''' State such as m_Editing, m_NewObject, IsInserted, HasChanges and IsDeleted is not declared in
''' this class. The code here only reads or sets it, and it owns the per-column values and their
''' snapshots.
''' </summary>
Public Class GiftCardDtl
    Inherits GalriVik.BaseBizDataObject

#Region " Member Variables "
    ''' <summary>
    ''' Identity of the dto this object was loaded from or will be written to. It is copied both
    ''' ways by LoadDataFromDto and GetDto, and GetClone gives each clone a new Guid.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last dto passed to LoadDataFromDto or built by GetDto. GetDto replaces it on every call, so
    ''' it never holds a dto shared between two GetDto results.
    ''' </summary>
    Private m_Dto As PosCommon.dtoGiftCardDtl
    ''' <summary>
    ''' Current column values. The property setters, the full property constructor and CancelEdit
    ''' write them. Only the setters raise change notifications, because the other two assign the
    ''' fields directly.
    ''' </summary>
    Private m_Gift_Card_Dtl_ID As System.Nullable(Of Decimal)
    Private m_Gift_Card_ID As System.Nullable(Of Decimal)
    Private m_Trans_DT As System.Nullable(Of Date)
    Private m_Pymt_ID As System.Nullable(Of Decimal)
    Private m_Amnt_NR As System.Nullable(Of Decimal)
    Private m_Reg_No_NR As System.Nullable(Of Decimal)
    Private m_Desc_TX As String
    Private m_Sale_ID As System.Nullable(Of Decimal)
    Private m_Auth_YN As String
    Private m_Creat_DT As System.Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As System.Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Web_Link_ID As System.Nullable(Of Decimal)
    Private m_GiftCardWebLinkID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Edit snapshot filled by BeginEdit and copied back by CancelEdit. It is only meaningful while
    ''' m_Editing is True.
    ''' </summary>
    Private m_OldGift_Card_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OldGift_Card_ID As System.Nullable(Of Decimal)
    Private m_OldTrans_DT As System.Nullable(Of Date)
    Private m_OldPymt_ID As System.Nullable(Of Decimal)
    Private m_OldAmnt_NR As System.Nullable(Of Decimal)
    Private m_OldReg_No_NR As System.Nullable(Of Decimal)
    Private m_OldDesc_TX As String
    Private m_OldSale_ID As System.Nullable(Of Decimal)
    Private m_OldAuth_YN As String
    Private m_OldCreat_DT As System.Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As System.Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldWeb_Link_ID As System.Nullable(Of Decimal)
    Private m_OldGiftCardWebLinkID As System.Nullable(Of Decimal)

    ''' <summary>
    ''' Accepted snapshot filled by AcceptChanges and returned by the Original properties. Until the
    ''' first AcceptChanges, the Nullable fields are empty and the strings are Nothing.
    ''' </summary>
    Private m_OrgGift_Card_Dtl_ID As System.Nullable(Of Decimal)
    Private m_OrgGift_Card_ID As System.Nullable(Of Decimal)
    Private m_OrgTrans_DT As System.Nullable(Of Date)
    Private m_OrgPymt_ID As System.Nullable(Of Decimal)
    Private m_OrgAmnt_NR As System.Nullable(Of Decimal)
    Private m_OrgReg_No_NR As System.Nullable(Of Decimal)
    Private m_OrgDesc_TX As String
    Private m_OrgSale_ID As System.Nullable(Of Decimal)
    Private m_OrgAuth_YN As String
    Private m_OrgCreat_DT As System.Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As System.Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgWeb_Link_ID As System.Nullable(Of Decimal)
    Private m_OrgGiftCardWebLinkID As System.Nullable(Of Decimal)

#End Region

#Region " Host Parent List"
    ''' <summary>
    ''' Collection hosting this row, if any. CancelEdit uses it to remove a new row the user
    ''' abandoned, and it stays Nothing unless a caller sets it.
    ''' </summary>
    Friend m_ParentList As GiftCardDtlCollection
#End Region

#Region " Define Default Values "
    ''' <summary>
    ''' Gives a new row its starting values through the setters, so each assignment raises a change
    ''' notification if it differs from the field.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Auth_YN = "N"
        ' Now is local machine time, including the time of day, not just the date.
        Trans_DT = Now
        Activ_YN = "Y"
    End Sub
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Unlike the full property constructor, this one calls LoadNew, so whatever start-up the base
    ''' class performs for new objects happens here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

#Region " Full Property Constructor"
    ''' <summary>
    ''' Assigns the fields directly, with no setters and no notifications, and does not call
    ''' LoadNew. The m_Org snapshot stays empty until AcceptChanges is called, so the Original
    ''' properties return Nothing until then.
    ''' </summary>
    Public Sub New(ByVal nGift_Card_Dtl_ID As System.Nullable(Of Decimal), ByVal nGift_Card_ID As System.Nullable(Of Decimal), ByVal nTrans_DT As System.Nullable(Of Date), ByVal nPymt_ID As System.Nullable(Of Decimal), ByVal nAmnt_NR As System.Nullable(Of Decimal), ByVal nReg_No_NR As System.Nullable(Of Decimal), ByVal nDesc_TX As String, ByVal nSale_ID As System.Nullable(Of Decimal), ByVal nAuth_YN As String, ByVal nCreat_DT As System.Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nWeb_Link_ID As System.Nullable(Of Decimal), ByVal nGiftCardWebLinkID As System.Nullable(Of Decimal))

        m_Gift_Card_Dtl_ID = nGift_Card_Dtl_ID
        m_Gift_Card_ID = nGift_Card_ID
        m_Trans_DT = nTrans_DT
        m_Pymt_ID = nPymt_ID
        m_Amnt_NR = nAmnt_NR
        m_Reg_No_NR = nReg_No_NR
        m_Desc_TX = nDesc_TX
        m_Sale_ID = nSale_ID
        m_Auth_YN = nAuth_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Web_Link_ID = nWeb_Link_ID
        m_GiftCardWebLinkID = nGiftCardWebLinkID

    End Sub
#End Region

#End Region

#Region " Host Parent List "
    ''' <summary>
    ''' Setting this to Nothing detaches the row, so a later CancelEdit on a new row will not remove
    ''' it from any list.
    ''' </summary>
    Public Property ParentList() As GiftCardDtlCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As GiftCardDtlCollection)
            m_ParentList = Value
        End Set
    End Property
#End Region

#Region " AcceptChanges "
    ''' <summary>
    ''' Copies every current value into m_Org before calling the base AcceptChanges, so Original
    ''' properties and current properties agree afterwards. A column added to the class must be
    ''' added here too, or its Original property will lag behind.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgGift_Card_Dtl_ID = m_Gift_Card_Dtl_ID
        m_OrgGift_Card_ID = m_Gift_Card_ID
        m_OrgTrans_DT = m_Trans_DT
        m_OrgPymt_ID = m_Pymt_ID
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgReg_No_NR = m_Reg_No_NR
        m_OrgDesc_TX = m_Desc_TX
        m_OrgSale_ID = m_Sale_ID
        m_OrgAuth_YN = m_Auth_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgWeb_Link_ID = m_Web_Link_ID
        m_OrgGiftCardWebLinkID = m_GiftCardWebLinkID

        ' The base call runs last, after the snapshot is complete.
        MyBase.AcceptChanges()
    End Sub
#End Region

#Region " BeginEdit "
    ''' <summary>
    ''' Can be called repeatedly. Only the first call since the last CancelEdit takes a snapshot, so
    ''' nested BeginEdit calls from a grid keep the values from before the first edit.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Without this guard, a second BeginEdit would overwrite the snapshot with already edited
        ' values, and CancelEdit could no longer undo the first changes.
        If Not m_Editing Then
            m_OldGift_Card_Dtl_ID = m_Gift_Card_Dtl_ID
            m_OldGift_Card_ID = m_Gift_Card_ID
            m_OldTrans_DT = m_Trans_DT
            m_OldPymt_ID = m_Pymt_ID
            m_OldAmnt_NR = m_Amnt_NR
            m_OldReg_No_NR = m_Reg_No_NR
            m_OldDesc_TX = m_Desc_TX
            m_OldSale_ID = m_Sale_ID
            m_OldAuth_YN = m_Auth_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldWeb_Link_ID = m_Web_Link_ID
            m_OldGiftCardWebLinkID = m_GiftCardWebLinkID
        End If
        ' Set after the snapshot so that CancelEdit knows m_Old holds valid values.
        m_Editing = True
    End Sub
#End Region

#Region " CancelEdit "
    ''' <summary>
    ''' Restores the fields from m_Old by direct assignment, so no property change notifications are
    ''' raised for the reverted values. A CancelEdit with no preceding BeginEdit skips the restore
    ''' but still runs the new-row removal below.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Skipping the restore when not editing stops a stray CancelEdit from overwriting live
        ' values with an empty or stale snapshot.
        If m_Editing Then
            m_Gift_Card_Dtl_ID = m_OldGift_Card_Dtl_ID
            m_Gift_Card_ID = m_OldGift_Card_ID
            m_Trans_DT = m_OldTrans_DT
            m_Pymt_ID = m_OldPymt_ID
            m_Amnt_NR = m_OldAmnt_NR
            m_Reg_No_NR = m_OldReg_No_NR
            m_Desc_TX = m_OldDesc_TX
            m_Sale_ID = m_OldSale_ID
            m_Auth_YN = m_OldAuth_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Web_Link_ID = m_OldWeb_Link_ID
            m_GiftCardWebLinkID = m_OldGiftCardWebLinkID
        End If

        'If we are in the middle of adding a new one via a banded grid we need to remove that record from the list
        'as the user rejected the insert of the new one.
        If m_NewObject Then
            ' A new row with no host list is simply left as is. Only its edit flag is cleared.
            If Not (m_ParentList Is Nothing) Then
                m_ParentList.Remove(Me)
            End If
        End If

        ' Cleared last so that the next BeginEdit takes a fresh snapshot. The m_Old values
        ' themselves are left in place but are no longer used.
        m_Editing = False

    End Sub
#End Region

#Region " Public Properties "


    ''' <summary>
    ''' Plain storage with no change notification, unlike the column properties below.
    ''' </summary>
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property


    ''' <summary>
    ''' Every Nullable column property follows this pattern. The getter returns an empty Nullable
    ''' when no value is stored, or wraps the stored value otherwise.
    ''' </summary>
    Public Property Gift_Card_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            ' CType unwraps the Nullable to its Decimal value, and this branch is reached only
            ' when HasValue is True, so it cannot fail on an empty value.
            If m_Gift_Card_Dtl_ID.HasValue = True Then
                Return New System.Nullable(Of Decimal)(CType(m_Gift_Card_Dtl_ID, Decimal))
            Else
                Return New System.Nullable(Of Decimal)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            ' The three branches cover the only real changes: empty to value, value to empty, and
            ' value to a different value. For example, with 5 stored, setting 5 does nothing,
            ' setting 7 stores and notifies, and setting Nothing stores and notifies. Setting
            ' Nothing when already empty does nothing.
            If Value.HasValue = True And m_Gift_Card_Dtl_ID.HasValue = False Then
                m_Gift_Card_Dtl_ID = Value
                NotifyPropertyChanged("Gift_Card_Dtl_ID")
            ElseIf m_Gift_Card_Dtl_ID.HasValue = True And Value.HasValue = False Then
                m_Gift_Card_Dtl_ID = Value
                NotifyPropertyChanged("Gift_Card_Dtl_ID")
            ElseIf Value.HasValue = True And m_Gift_Card_Dtl_ID.HasValue = True AndAlso Not Value.Equals(m_Gift_Card_Dtl_ID) Then
                m_Gift_Card_Dtl_ID = Value
                NotifyPropertyChanged("Gift_Card_Dtl_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same change-only setter pattern as Gift_Card_Dtl_ID.
    ''' </summary>
    Public Property Gift_Card_ID() As System.Nullable(Of Decimal)
        Get
            If m_Gift_Card_ID.HasValue = True Then
                Return New System.Nullable(Of Decimal)(CType(m_Gift_Card_ID, Decimal))
            Else
                Return New System.Nullable(Of Decimal)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Gift_Card_ID.HasValue = False Then
                m_Gift_Card_ID = Value
                NotifyPropertyChanged("Gift_Card_ID")
            ElseIf m_Gift_Card_ID.HasValue = True And Value.HasValue = False Then
                m_Gift_Card_ID = Value
                NotifyPropertyChanged("Gift_Card_ID")
            ElseIf Value.HasValue = True And m_Gift_Card_ID.HasValue = True AndAlso Not Value.Equals(m_Gift_Card_ID) Then
                m_Gift_Card_ID = Value
                NotifyPropertyChanged("Gift_Card_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same pattern for a Date. Date equality compares ticks, so the same instant with a different
    ''' Kind counts as unchanged and is not stored.
    ''' </summary>
    Public Property Trans_DT() As System.Nullable(Of Date)
        Get
            If m_Trans_DT.HasValue = True Then
                Return New System.Nullable(Of Date)(CType(m_Trans_DT, Date))
            Else
                Return New System.Nullable(Of Date)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_Trans_DT.HasValue = False Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf m_Trans_DT.HasValue = True And Value.HasValue = False Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Value.HasValue = True And m_Trans_DT.HasValue = True AndAlso Not Value.Equals(m_Trans_DT) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same change-only setter pattern as Gift_Card_Dtl_ID.
    ''' </summary>
    Public Property Pymt_ID() As System.Nullable(Of Decimal)
        Get
            If m_Pymt_ID.HasValue = True Then
                Return New System.Nullable(Of Decimal)(CType(m_Pymt_ID, Decimal))
            Else
                Return New System.Nullable(Of Decimal)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Pymt_ID.HasValue = False Then
                m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf m_Pymt_ID.HasValue = True And Value.HasValue = False Then
                m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            ElseIf Value.HasValue = True And m_Pymt_ID.HasValue = True AndAlso Not Value.Equals(m_Pymt_ID) Then
                m_Pymt_ID = Value
                NotifyPropertyChanged("Pymt_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Decimal equality ignores scale. With 5.0 stored, setting 5.00 counts as no change, so the
    ''' stored value keeps its original scale.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If m_Amnt_NR.HasValue = True Then
                Return New System.Nullable(Of Decimal)(CType(m_Amnt_NR, Decimal))
            Else
                Return New System.Nullable(Of Decimal)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Amnt_NR.HasValue = False Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue = True And Value.HasValue = False Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Value.HasValue = True And m_Amnt_NR.HasValue = True AndAlso Not Value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same change-only setter pattern as Gift_Card_Dtl_ID.
    ''' </summary>
    Public Property Reg_No_NR() As System.Nullable(Of Decimal)
        Get
            If m_Reg_No_NR.HasValue = True Then
                Return New System.Nullable(Of Decimal)(CType(m_Reg_No_NR, Decimal))
            Else
                Return New System.Nullable(Of Decimal)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Reg_No_NR.HasValue = False Then
                m_Reg_No_NR = Value
                NotifyPropertyChanged("Reg_No_NR")
            ElseIf m_Reg_No_NR.HasValue = True And Value.HasValue = False Then
                m_Reg_No_NR = Value
                NotifyPropertyChanged("Reg_No_NR")
            ElseIf Value.HasValue = True And m_Reg_No_NR.HasValue = True AndAlso Not Value.Equals(m_Reg_No_NR) Then
                m_Reg_No_NR = Value
                NotifyPropertyChanged("Reg_No_NR")
            End If
        End Set
    End Property


    ''' <summary>
    ''' String column properties apply the same change-only rule but treat Nothing and "" as the
    ''' same empty value.
    ''' </summary>
    Public Property Desc_TX() As String
        Get
            Return m_Desc_TX
        End Get
        Set(ByVal Value As String)
            ' For example, with Nothing stored, setting "" matches none of the branches, so the
            ' field stays Nothing and no notification is raised. With "" stored, setting Nothing
            ' also leaves "" in place.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_TX) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(m_Desc_TX) And String.IsNullOrEmpty(Value) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_TX) AndAlso Not Value.Equals(m_Desc_TX) Then
                m_Desc_TX = Value
                NotifyPropertyChanged("Desc_TX")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same change-only setter pattern as Gift_Card_Dtl_ID.
    ''' </summary>
    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            If m_Sale_ID.HasValue = True Then
                Return New System.Nullable(Of Decimal)(CType(m_Sale_ID, Decimal))
            Else
                Return New System.Nullable(Of Decimal)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Sale_ID.HasValue = False Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf m_Sale_ID.HasValue = True And Value.HasValue = False Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Value.HasValue = True And m_Sale_ID.HasValue = True AndAlso Not Value.Equals(m_Sale_ID) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' LoadDefaults starts new rows at "N". The setter itself accepts any string, since no Y/N
    ''' check is made here.
    ''' </summary>
    Public Property Auth_YN() As String
        Get
            Return m_Auth_YN
        End Get
        Set(ByVal Value As String)
            ' Uses the same empty-string rule as Desc_TX, so an attempt to blank a flag that
            ' already holds "" or Nothing is silently ignored.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Auth_YN) Then
                m_Auth_YN = Value
                NotifyPropertyChanged("Auth_YN")
            ElseIf Not String.IsNullOrEmpty(m_Auth_YN) And String.IsNullOrEmpty(Value) Then
                m_Auth_YN = Value
                NotifyPropertyChanged("Auth_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Auth_YN) AndAlso Not Value.Equals(m_Auth_YN) Then
                m_Auth_YN = Value
                NotifyPropertyChanged("Auth_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same change-only setter pattern as Trans_DT.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of Date)
        Get
            If m_Creat_DT.HasValue = True Then
                Return New System.Nullable(Of Date)(CType(m_Creat_DT, Date))
            Else
                Return New System.Nullable(Of Date)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_Creat_DT.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue = True And Value.HasValue = False Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue = True And m_Creat_DT.HasValue = True AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same empty-aware string setter as Desc_TX.
    ''' </summary>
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


    ''' <summary>
    ''' Same change-only setter pattern as Trans_DT.
    ''' </summary>
    Public Property Mod_DT() As System.Nullable(Of Date)
        Get
            If m_Mod_DT.HasValue = True Then
                Return New System.Nullable(Of Date)(CType(m_Mod_DT, Date))
            Else
                Return New System.Nullable(Of Date)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Date))
            If Value.HasValue = True And m_Mod_DT.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue = True And Value.HasValue = False Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf Value.HasValue = True And m_Mod_DT.HasValue = True AndAlso Not Value.Equals(m_Mod_DT) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Same empty-aware string setter as Desc_TX.
    ''' </summary>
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


    ''' <summary>
    ''' LoadDefaults starts new rows at "Y". As with Auth_YN, any string is accepted.
    ''' </summary>
    Public Property Activ_YN() As String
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


    ''' <summary>
    ''' Same change-only setter pattern as Gift_Card_Dtl_ID.
    ''' </summary>
    Public Property Web_Link_ID() As System.Nullable(Of Decimal)
        Get
            If m_Web_Link_ID.HasValue = True Then
                Return New System.Nullable(Of Decimal)(CType(m_Web_Link_ID, Decimal))
            Else
                Return New System.Nullable(Of Decimal)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_Web_Link_ID.HasValue = False Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf m_Web_Link_ID.HasValue = True And Value.HasValue = False Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            ElseIf Value.HasValue = True And m_Web_Link_ID.HasValue = True AndAlso Not Value.Equals(m_Web_Link_ID) Then
                m_Web_Link_ID = Value
                NotifyPropertyChanged("Web_Link_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Kept in a separate field from Web_Link_ID. The two are loaded, copied and compared
    ''' independently.
    ''' </summary>
    Public Property GiftCardWebLinkID() As System.Nullable(Of Decimal)
        Get
            If m_GiftCardWebLinkID.HasValue = True Then
                Return New System.Nullable(Of Decimal)(CType(m_GiftCardWebLinkID, Decimal))
            Else
                Return New System.Nullable(Of Decimal)()
            End If
        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue = True And m_GiftCardWebLinkID.HasValue = False Then
                m_GiftCardWebLinkID = Value
                NotifyPropertyChanged("GiftCardWebLinkID")
            ElseIf m_GiftCardWebLinkID.HasValue = True And Value.HasValue = False Then
                m_GiftCardWebLinkID = Value
                NotifyPropertyChanged("GiftCardWebLinkID")
            ElseIf Value.HasValue = True And m_GiftCardWebLinkID.HasValue = True AndAlso Not Value.Equals(m_GiftCardWebLinkID) Then
                m_GiftCardWebLinkID = Value
                NotifyPropertyChanged("GiftCardWebLinkID")
            End If
        End Set
    End Property


    'GetOriginal Methods

    Public ReadOnly Property OriginalGift_Card_Dtl_ID() As System.Nullable(Of Decimal)
        Get
            ' The Original properties return the value as of the last AcceptChanges, not the value
            ' before the current edit. The edit snapshot in m_Old has no public accessor.
            Return m_OrgGift_Card_Dtl_ID
        End Get
    End Property


    Public ReadOnly Property OriginalGift_Card_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgGift_Card_ID
        End Get
    End Property


    Public ReadOnly Property OriginalTrans_DT() As System.Nullable(Of Date)
        Get
            Return m_OrgTrans_DT
        End Get
    End Property


    Public ReadOnly Property OriginalPymt_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPymt_ID
        End Get
    End Property


    Public ReadOnly Property OriginalAmnt_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property


    Public ReadOnly Property OriginalReg_No_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgReg_No_NR
        End Get
    End Property


    Public ReadOnly Property OriginalDesc_TX() As String
        Get
            Return m_OrgDesc_TX
        End Get
    End Property


    Public ReadOnly Property OriginalSale_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSale_ID
        End Get
    End Property


    Public ReadOnly Property OriginalAuth_YN() As String
        Get
            Return m_OrgAuth_YN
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


    Public ReadOnly Property OriginalWeb_Link_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWeb_Link_ID
        End Get
    End Property


    Public ReadOnly Property OriginalGiftCardWebLinkID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgGiftCardWebLinkID
        End Get
    End Property

#End Region

#Region " Custom PkId Property - Used by some generic utility functions "

    ''' <summary>
    ''' Boxes the Nullable key. An empty key boxes to Nothing, so callers see Nothing rather than an
    ''' empty Nullable for an unsaved row without an ID.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Me.Gift_Card_Dtl_ID
        End Get
    End Property

#End Region

#Region " LoadDataFromDto "
    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new original state.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoGiftCardDtl)
        Me.LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' The dto must not be Nothing, because its members are read without a check. Values go through
    ''' the setters, so a column whose dto value equals the current one, or is "" where Nothing is
    ''' stored, is left untouched.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoGiftCardDtl, ByVal Accept As Boolean)

        ' Brackets the copy with the base class's StartDataLoad and EndDataLoad so the base class
        ' can treat the following assignments as a load and not as user edits.
        MyBase.StartDataLoad()

        ' Keeps a reference to the incoming dto; GetDto later replaces it with a new one.
        m_Dto = dto

        DtoGUID = dto.DtoGUID

        ' The delete flag comes straight from the dto, so a dto marked deleted produces a business
        ' object marked deleted.
        IsDeleted = dto.IsDeleted


        ' The key is copied first, but ordering among the column copies has no effect since each
        ' setter touches only its own field.
        Gift_Card_Dtl_ID = dto.Gift_Card_Dtl_ID

        Gift_Card_ID = dto.Gift_Card_ID

        Trans_DT = dto.Trans_DT

        Pymt_ID = dto.Pymt_ID

        Amnt_NR = dto.Amnt_NR

        Reg_No_NR = dto.Reg_No_NR

        Desc_TX = dto.Desc_TX

        Sale_ID = dto.Sale_ID

        Auth_YN = dto.Auth_YN

        Creat_DT = dto.Creat_DT

        Creat_BY = dto.Creat_BY

        Mod_DT = dto.Mod_DT

        Mod_BY = dto.Mod_BY

        Activ_YN = dto.Activ_YN

        Web_Link_ID = dto.Web_Link_ID

        GiftCardWebLinkID = dto.GiftCardWebLinkID


        ' Must close the bracket opened by StartDataLoad before AcceptChanges runs, so the
        ' snapshot is taken with loading finished.
        MyBase.EndDataLoad()

        'AcceptChanges if required.
        If Accept = True Then
            ' Runs after all columns are copied so the m_Org snapshot matches the dto. When Accept
            ' is False, the previous snapshot remains, and the Original properties report values
            ' from before this load.
            Me.AcceptChanges()
        End If

        'Perform child dto loads
        Me.LoadDataInChildDtos()

    End Sub

#End Region
#Region " GetDto "
    ''' <summary>
    ''' Builds a new dto on every call, so repeated calls never return the same instance.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoGiftCardDtl

        ' Replacing m_Dto here means the dto from LoadDataFromDto is no longer referenced once
        ' GetDto has run.
        m_Dto = New PosCommon.dtoGiftCardDtl

        m_Dto.DtoGUID = DtoGUID

        m_Dto.IsDeleted = IsDeleted

        ' IsInserted takes priority. An inserted row never gets HasChanges set on its dto, and an
        ' unchanged existing row leaves both flags at the dto's defaults.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then m_Dto.HasChanges = True
        End If

        ' Copies read through the getters, which return the stored values unchanged.
        m_Dto.Gift_Card_Dtl_ID = Gift_Card_Dtl_ID

        m_Dto.Gift_Card_ID = Gift_Card_ID

        m_Dto.Trans_DT = Trans_DT

        m_Dto.Pymt_ID = Pymt_ID

        m_Dto.Amnt_NR = Amnt_NR

        m_Dto.Reg_No_NR = Reg_No_NR

        m_Dto.Desc_TX = Desc_TX

        m_Dto.Sale_ID = Sale_ID

        m_Dto.Auth_YN = Auth_YN

        m_Dto.Creat_DT = Creat_DT

        m_Dto.Creat_BY = Creat_BY

        m_Dto.Mod_DT = Mod_DT

        m_Dto.Mod_BY = Mod_BY

        m_Dto.Activ_YN = Activ_YN

        m_Dto.Web_Link_ID = Web_Link_ID

        m_Dto.GiftCardWebLinkID = GiftCardWebLinkID

        'Add Child Dtos
        Me.GetChildDtos()

        ' Child dtos were added by GetChildDtos before this return, so the caller gets the row and
        ' its children together.
        Return m_Dto

    End Function
#End Region

#Region " GetClone "
    ''' <summary>
    ''' Produces an independent copy of the column values with a new DtoGUID, so the copy can be
    ''' sent back as a separate dto.
    ''' </summary>
    Public Function GetClone() As GiftCardDtl

        ' New() runs LoadNew before the initializer, so the copied values are applied afterwards
        ' through the setters. The m_Old and m_Org snapshots, ParentList and the delete and insert
        ' state are not copied from this object.
        Return New GiftCardDtl() With {.DtoGUID = System.Guid.NewGuid(), _
                                    .Gift_Card_Dtl_ID = Gift_Card_Dtl_ID, _
                                    .Gift_Card_ID = Gift_Card_ID, _
                                    .Trans_DT = Trans_DT, _
                                    .Pymt_ID = Pymt_ID, _
                                    .Amnt_NR = Amnt_NR, _
                                    .Reg_No_NR = Reg_No_NR, _
                                    .Desc_TX = Desc_TX, _
                                    .Sale_ID = Sale_ID, _
                                    .Auth_YN = Auth_YN, _
                                    .Creat_DT = Creat_DT, _
                                    .Creat_BY = Creat_BY, _
                                    .Mod_DT = Mod_DT, _
                                    .Mod_BY = Mod_BY, _
                                    .Activ_YN = Activ_YN, _
                                    .Web_Link_ID = Web_Link_ID, _
                                    .GiftCardWebLinkID = GiftCardWebLinkID}

    End Function

#End Region

End Class
