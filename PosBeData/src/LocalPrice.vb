' Holds one local price record with seventeen columns, and keeps three copies of each: the live
' values, a snapshot taken when an edit begins, and a baseline recorded when changes are accepted.
' BeginEdit copies live values into the snapshot, CancelEdit copies them back, and AcceptChanges
' copies them into the baseline before handing off to the base class. Property setters write the
' live copy and raise NotifyPropertyChanged only when the value actually changes. A row attached
' to a LocalPriceCollection takes that collection's database connections, and an unsaved new row
' removes itself from the collection when its edit is cancelled.
Imports Common.DBConnector
Imports GalriVik.DBTools

Public Class LocalPrice
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Live column values, the ones the public properties read and write. The time columns and the
    ''' two numeric-looking _NR columns are held as text, so they are compared as strings, not as
    ''' dates or numbers.
    ''' </summary>
    Private m_Price_ID As Nullable(Of Decimal)
    Private m_Amnt_NR As String
    Private m_Ref_Price_CD As String
    Private m_Start_Time_DT As String
    Private m_End_Time_DT As String
    Private m_Item_ID As Nullable(Of Decimal)
    Private m_Store_ID As Nullable(Of Decimal)
    Private m_Mix_Match_ID As Nullable(Of Decimal)
    Private m_Promo_ID As Nullable(Of Decimal)
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Part_ID As Nullable(Of Decimal)
    Private m_Ref_Discount_CD As String
    Private m_Max_Discount_NR As String
    ''' <summary>
    ''' Edit snapshot: filled by BeginEdit and read back by CancelEdit. No other code in this class
    ''' writes these fields.
    ''' </summary>
    Private m_OldPrice_ID As Nullable(Of Decimal)
    Private m_OldAmnt_NR As String
    Private m_OldRef_Price_CD As String
    Private m_OldStart_Time_DT As String
    Private m_OldEnd_Time_DT As String
    Private m_OldItem_ID As Nullable(Of Decimal)
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldMix_Match_ID As Nullable(Of Decimal)
    Private m_OldPromo_ID As Nullable(Of Decimal)
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldPart_ID As Nullable(Of Decimal)
    Private m_OldRef_Discount_CD As String
    Private m_OldMax_Discount_NR As String
    ''' <summary>
    ''' Accepted baseline, exposed through the Original* properties. In this class only
    ''' AcceptChanges writes these fields.
    ''' </summary>
    Private m_OrgPrice_ID As Nullable(Of Decimal)
    Private m_OrgAmnt_NR As String
    Private m_OrgRef_Price_CD As String
    Private m_OrgStart_Time_DT As String
    Private m_OrgEnd_Time_DT As String
    Private m_OrgItem_ID As Nullable(Of Decimal)
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Private m_OrgMix_Match_ID As Nullable(Of Decimal)
    Private m_OrgPromo_ID As Nullable(Of Decimal)
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgPart_ID As Nullable(Of Decimal)
    Private m_OrgRef_Discount_CD As String
    Private m_OrgMax_Discount_NR As String
    ''' <summary>
    ''' Friend so that collection code can set it directly. Doing so skips the connection copying
    ''' that the ParentList setter performs.
    ''' </summary>
    Friend m_ParentList As LocalPriceCollection

    ''' <summary>
    ''' Leaves the column fields to whatever LoadNew sets up in the base class.
    ''' </summary>
    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns fields directly rather than through the properties, so no change notifications are
    ''' raised and the edit snapshot and baseline stay unset until BeginEdit or AcceptChanges runs.
    ''' </summary>
    Public Sub New(
            ByVal nPrice_ID As Nullable(Of Decimal),
            ByVal nAmnt_NR As String,
            ByVal nRef_Price_CD As String,
            ByVal nStart_Time_DT As String,
            ByVal nEnd_Time_DT As String,
            ByVal nItem_ID As Nullable(Of Decimal),
            ByVal nStore_ID As Nullable(Of Decimal),
            ByVal nMix_Match_ID As Nullable(Of Decimal),
            ByVal nPromo_ID As Nullable(Of Decimal),
            ByVal nCreat_DT As Nullable(Of Date),
            ByVal nCreat_BY As String,
            ByVal nMod_DT As Nullable(Of Date),
            ByVal nMod_BY As String,
            ByVal nActiv_YN As String,
            ByVal nPart_ID As Nullable(Of Decimal),
            ByVal nRef_Discount_CD As String,
            ByVal nMax_Discount_NR As String
    )
        m_Price_ID = nPrice_ID
        m_Amnt_NR = nAmnt_NR
        m_Ref_Price_CD = nRef_Price_CD
        m_Start_Time_DT = nStart_Time_DT
        m_End_Time_DT = nEnd_Time_DT
        m_Item_ID = nItem_ID
        m_Store_ID = nStore_ID
        m_Mix_Match_ID = nMix_Match_ID
        m_Promo_ID = nPromo_ID
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Part_ID = nPart_ID
        m_Ref_Discount_CD = nRef_Discount_CD
        m_Max_Discount_NR = nMax_Discount_NR
    End Sub

    ''' <summary>
    ''' Links the row to its owning collection, which CancelEdit uses to remove an unsaved new row.
    ''' </summary>
    Public Property ParentList As LocalPriceCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As LocalPriceCollection)
            ' Value must not be Nothing, because the next two calls read its DBConn and
            ' LocalDBConn to give the row the same connections as its collection.
            m_ParentList = Value
            Me.SetDBConn(Value.DBConn)
            Me.LocalSetDBConn(Value.LocalDBConn)
        End Set
    End Property

    ''' <summary>
    ''' Makes the current live values the new baseline, so the Original* properties report them
    ''' afterwards. Base-class bookkeeping runs only after the baseline is updated.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgPrice_ID = m_Price_ID
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgRef_Price_CD = m_Ref_Price_CD
        m_OrgStart_Time_DT = m_Start_Time_DT
        m_OrgEnd_Time_DT = m_End_Time_DT
        m_OrgItem_ID = m_Item_ID
        m_OrgStore_ID = m_Store_ID
        m_OrgMix_Match_ID = m_Mix_Match_ID
        m_OrgPromo_ID = m_Promo_ID
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgPart_ID = m_Part_ID
        m_OrgRef_Discount_CD = m_Ref_Discount_CD
        m_OrgMax_Discount_NR = m_Max_Discount_NR
        MyBase.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Begins an edit that CancelEdit can roll back.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first call. A second BeginEdit made before CancelEdit
        ' keeps the earlier snapshot, so cancelling still returns to the values that were present
        ' when editing began.
        If (Not m_Editing) Then
            m_OldPrice_ID = m_Price_ID
            m_OldAmnt_NR = m_Amnt_NR
            m_OldRef_Price_CD = m_Ref_Price_CD
            m_OldStart_Time_DT = m_Start_Time_DT
            m_OldEnd_Time_DT = m_End_Time_DT
            m_OldItem_ID = m_Item_ID
            m_OldStore_ID = m_Store_ID
            m_OldMix_Match_ID = m_Mix_Match_ID
            m_OldPromo_ID = m_Promo_ID
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldPart_ID = m_Part_ID
            m_OldRef_Discount_CD = m_Ref_Discount_CD
            m_OldMax_Discount_NR = m_Max_Discount_NR
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot and discards an unsaved new row.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without a preceding BeginEdit nothing is restored, because the snapshot fields would
        ' hold stale or empty values.
        If (m_Editing) Then
            ' Restores fields directly, so no NotifyPropertyChanged is raised for the reverted
            ' values.
            m_Price_ID = m_OldPrice_ID
            m_Amnt_NR = m_OldAmnt_NR
            m_Ref_Price_CD = m_OldRef_Price_CD
            m_Start_Time_DT = m_OldStart_Time_DT
            m_End_Time_DT = m_OldEnd_Time_DT
            m_Item_ID = m_OldItem_ID
            m_Store_ID = m_OldStore_ID
            m_Mix_Match_ID = m_OldMix_Match_ID
            m_Promo_ID = m_OldPromo_ID
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Part_ID = m_OldPart_ID
            m_Ref_Discount_CD = m_OldRef_Discount_CD
            m_Max_Discount_NR = m_OldMax_Discount_NR
        End If
        ' This check does not depend on m_Editing, so any cancel on a row still flagged as new
        ' removes it from its parent collection, even when no edit was begun. Rows with no parent
        ' are left alone.
        If (m_NewObject And m_ParentList IsNot Nothing) Then
            m_ParentList.Remove(Me)
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub


    ''' <summary>
    ''' Serves as the primary key through PkId.
    ''' </summary>
    Public Property Price_ID() As Nullable(Of Decimal)
        Get
            Return m_Price_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Price_ID.HasValue Then
                m_Price_ID = Value
                NotifyPropertyChanged("Price_ID")
            ElseIf m_Price_ID.HasValue And Not Value.HasValue Then
                m_Price_ID = Value
                NotifyPropertyChanged("Price_ID")
            ElseIf ((Value.HasValue) AndAlso (m_Price_ID.HasValue) AndAlso (Not Value.Equals(m_Price_ID))) Then
                m_Price_ID = Value
                NotifyPropertyChanged("Price_ID")
            End If
        End Set
    End Property


    Public Property Amnt_NR() As String
        Get
            Return m_Amnt_NR
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Amnt_NR) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Not String.IsNullOrEmpty(m_Amnt_NR) And String.IsNullOrEmpty(Value) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf ((Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Amnt_NR)) AndAlso (Not Value.Equals(m_Amnt_NR))) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property


    Public Property Ref_Price_CD() As String
        Get
            Return m_Ref_Price_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Price_CD) Then
                m_Ref_Price_CD = Value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Price_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Price_CD = Value
                NotifyPropertyChanged("Ref_Price_CD")
            ElseIf ((Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Price_CD)) AndAlso (Not Value.Equals(m_Ref_Price_CD))) Then
                m_Ref_Price_CD = Value
                NotifyPropertyChanged("Ref_Price_CD")
            End If
        End Set
    End Property


    ''' <summary>
    ''' The start time is text. Two spellings of the same moment count as a change.
    ''' </summary>
    Public Property Start_Time_DT() As String
        Get
            Return m_Start_Time_DT
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Start_Time_DT) Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf Not String.IsNullOrEmpty(m_Start_Time_DT) And String.IsNullOrEmpty(Value) Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            ElseIf ((Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Start_Time_DT)) AndAlso (Not Value.Equals(m_Start_Time_DT))) Then
                m_Start_Time_DT = Value
                NotifyPropertyChanged("Start_Time_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Compared as text in the same way as Start_Time_DT.
    ''' </summary>
    Public Property End_Time_DT() As String
        Get
            Return m_End_Time_DT
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_End_Time_DT) Then
                m_End_Time_DT = Value
                NotifyPropertyChanged("End_Time_DT")
            ElseIf Not String.IsNullOrEmpty(m_End_Time_DT) And String.IsNullOrEmpty(Value) Then
                m_End_Time_DT = Value
                NotifyPropertyChanged("End_Time_DT")
            ElseIf ((Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_End_Time_DT)) AndAlso (Not Value.Equals(m_End_Time_DT))) Then
                m_End_Time_DT = Value
                NotifyPropertyChanged("End_Time_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Uses the same three-branch change check as Price_ID.
    ''' </summary>
    Public Property Item_ID() As Nullable(Of Decimal)
        Get
            Return m_Item_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Item_ID.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            ElseIf ((Value.HasValue) AndAlso (m_Item_ID.HasValue) AndAlso (Not Value.Equals(m_Item_ID))) Then
                m_Item_ID = Value
                NotifyPropertyChanged("Item_ID")
            End If
        End Set
    End Property


    Public Property Store_ID() As Nullable(Of Decimal)
        Get
            Return m_Store_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not Value.HasValue Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            ElseIf ((Value.HasValue) AndAlso (m_Store_ID.HasValue) AndAlso (Not Value.Equals(m_Store_ID))) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property


    Public Property Mix_Match_ID() As Nullable(Of Decimal)
        Get
            Return m_Mix_Match_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Mix_Match_ID.HasValue Then
                m_Mix_Match_ID = Value
                NotifyPropertyChanged("Mix_Match_ID")
            ElseIf m_Mix_Match_ID.HasValue And Not Value.HasValue Then
                m_Mix_Match_ID = Value
                NotifyPropertyChanged("Mix_Match_ID")
            ElseIf ((Value.HasValue) AndAlso (m_Mix_Match_ID.HasValue) AndAlso (Not Value.Equals(m_Mix_Match_ID))) Then
                m_Mix_Match_ID = Value
                NotifyPropertyChanged("Mix_Match_ID")
            End If
        End Set
    End Property


    Public Property Promo_ID() As Nullable(Of Decimal)
        Get
            Return m_Promo_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Promo_ID.HasValue Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            ElseIf m_Promo_ID.HasValue And Not Value.HasValue Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            ElseIf ((Value.HasValue) AndAlso (m_Promo_ID.HasValue) AndAlso (Not Value.Equals(m_Promo_ID))) Then
                m_Promo_ID = Value
                NotifyPropertyChanged("Promo_ID")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Nullable(Of Date).Equals compares the underlying Date values, so only a different date and
    ''' time counts as a change.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not Value.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf ((Value.HasValue) AndAlso (m_Creat_DT.HasValue) AndAlso (Not Value.Equals(m_Creat_DT))) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the empty-equivalence rule of the other string setters.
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
            ElseIf ((Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) AndAlso (Not Value.Equals(m_Creat_BY))) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property


    Public Property Mod_DT() As Nullable(Of Date)
        Get
            Return m_Mod_DT
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not Value.HasValue Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            ElseIf ((Value.HasValue) AndAlso (m_Mod_DT.HasValue) AndAlso (Not Value.Equals(m_Mod_DT))) Then
                m_Mod_DT = Value
                NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property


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
            ElseIf ((Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) AndAlso (Not Value.Equals(m_Mod_BY))) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Any non-empty text is accepted. Differences in case, such as "y" and "Y", count as a change.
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
            ElseIf ((Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) AndAlso (Not Value.Equals(m_Activ_YN))) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Uses the same three-branch change check as Price_ID.
    ''' </summary>
    Public Property Part_ID() As Nullable(Of Decimal)
        Get
            Return m_Part_ID
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Value.HasValue And Not m_Part_ID.HasValue Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf m_Part_ID.HasValue And Not Value.HasValue Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            ElseIf ((Value.HasValue) AndAlso (m_Part_ID.HasValue) AndAlso (Not Value.Equals(m_Part_ID))) Then
                m_Part_ID = Value
                NotifyPropertyChanged("Part_ID")
            End If
        End Set
    End Property


    Public Property Ref_Discount_CD() As String
        Get
            Return m_Ref_Discount_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Discount_CD) Then
                m_Ref_Discount_CD = Value
                NotifyPropertyChanged("Ref_Discount_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Discount_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Discount_CD = Value
                NotifyPropertyChanged("Ref_Discount_CD")
            ElseIf ((Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Discount_CD)) AndAlso (Not Value.Equals(m_Ref_Discount_CD))) Then
                m_Ref_Discount_CD = Value
                NotifyPropertyChanged("Ref_Discount_CD")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Held and compared as text, like Amnt_NR.
    ''' </summary>
    Public Property Max_Discount_NR() As String
        Get
            Return m_Max_Discount_NR
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Max_Discount_NR) Then
                m_Max_Discount_NR = Value
                NotifyPropertyChanged("Max_Discount_NR")
            ElseIf Not String.IsNullOrEmpty(m_Max_Discount_NR) And String.IsNullOrEmpty(Value) Then
                m_Max_Discount_NR = Value
                NotifyPropertyChanged("Max_Discount_NR")
            ElseIf ((Not String.IsNullOrEmpty(Value)) AndAlso (Not String.IsNullOrEmpty(m_Max_Discount_NR)) AndAlso (Not Value.Equals(m_Max_Discount_NR))) Then
                m_Max_Discount_NR = Value
                NotifyPropertyChanged("Max_Discount_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the baseline recorded by the last AcceptChanges. Before any
    ''' AcceptChanges they return whatever the Org fields hold, which this class never initialises.
    ''' </summary>
    Public ReadOnly Property OriginalPrice_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPrice_ID
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR() As String
        Get
            Return m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Price_CD() As String
        Get
            Return m_OrgRef_Price_CD
        End Get
    End Property

    Public ReadOnly Property OriginalStart_Time_DT() As String
        Get
            Return m_OrgStart_Time_DT
        End Get
    End Property

    Public ReadOnly Property OriginalEnd_Time_DT() As String
        Get
            Return m_OrgEnd_Time_DT
        End Get
    End Property

    Public ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalMix_Match_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgMix_Match_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPromo_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPromo_ID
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

    Public ReadOnly Property OriginalPart_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgPart_ID
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Discount_CD() As String
        Get
            Return m_OrgRef_Discount_CD
        End Get
    End Property

    Public ReadOnly Property OriginalMax_Discount_NR() As String
        Get
            Return m_OrgMax_Discount_NR
        End Get
    End Property


    ''' <summary>
    ''' Boxes the Nullable key. A Price_ID with no value boxes to Nothing, and a set one boxes to
    ''' its Decimal.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Price_ID
        End Get
    End Property

    ''' <summary>
    ''' Copies only the live column values. The edit snapshot, the baseline, ParentList and its
    ''' connections, and the editing state are not carried over, so the clone starts detached.
    ''' </summary>
    Public Function GetClone() As LocalPrice
        ' The constructor runs LoadNew before the initializer assigns each value through its
        ' public setter. Each assignment is checked against what LoadNew left and may raise
        ' notifications on the clone, and an empty string is copied only if the matching field is
        ' not already empty.
        Return New LocalPrice With {
             .Price_ID = Price_ID,
            .Amnt_NR = Amnt_NR,
            .Ref_Price_CD = Ref_Price_CD,
            .Start_Time_DT = Start_Time_DT,
            .End_Time_DT = End_Time_DT,
            .Item_ID = Item_ID,
            .Store_ID = Store_ID,
            .Mix_Match_ID = Mix_Match_ID,
            .Promo_ID = Promo_ID,
            .Creat_DT = Creat_DT,
            .Creat_BY = Creat_BY,
            .Mod_DT = Mod_DT,
            .Mod_BY = Mod_BY,
            .Activ_YN = Activ_YN,
            .Part_ID = Part_ID,
            .Ref_Discount_CD = Ref_Discount_CD,
            .Max_Discount_NR = Max_Discount_NR
        }
    End Function

End Class
    
