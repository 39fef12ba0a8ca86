' Holds one register record as an editable business object in which every column has a current
' value, an edit snapshot and an accepted baseline, so callers can roll back an edit or compare
' against what was last accepted. Data comes in through LoadDataFromDto or a constructor, changes
' through property setters that call NotifyPropertyChanged only when a value really differs, and
' goes out through GetDto. BeginEdit copies the current values into the m_Old fields and
' CancelEdit copies them back. AcceptChanges copies the current values into the m_Org fields that
' the Original properties read. Total turns the bill and coin fields into one cash amount.
Imports GalriVik

' Data Object Class. Inherits from GalriVik.BaseBizDataObject
Partial Public Class V_Reg
    Inherits BaseBizDataObject
    ' Internal Variables
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' Last transfer object passed to LoadDataFromDto or built by GetDto; each GetDto call replaces
    ''' it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_Reg
    ''' <summary>
    ''' Current column values behind the public properties; the constructor with arguments and
    ''' CancelEdit write these fields directly, so those writes raise no change notification.
    ''' </summary>
    Private m_Reg_No_NR As Decimal?
    Private m_Store_ID As Decimal?
    Private m_IP_TX As String
    Private m_Creat_BY As String
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Mod_DT As DateTime?
    Private m_Activ_YN As String
    Private m_Bill_Breakdown_ID As Decimal?
    ''' <summary>
    ''' Counts per bill value; Total weighs One_NR by 1, Two_NR by 2, Five_Nr by 5, Ten_Nr by 10,
    ''' Twenty_NR by 20, Fifty_NR by 50 and Hundred_NR by 100.
    ''' </summary>
    Private m_One_NR As Decimal?
    Private m_Two_NR As Decimal?
    Private m_Five_Nr As Decimal?
    Private m_Ten_Nr As Decimal?
    Private m_Twenty_NR As Decimal?
    Private m_Fifty_NR As Decimal?
    Private m_Hundred_NR As Decimal?
    ''' <summary>
    ''' Total adds these three fields and Other_NR without a multiplier, so whatever they hold
    ''' counts one for one toward the cash amount.
    ''' </summary>
    Private m_Loose_Coins_NR As Decimal?
    Private m_Rolled_Coins_NR As Decimal?
    Private m_Other_NR As Decimal?
    Private m_Name_TX As String
    Private m_Use_Default_Starting_Cash_YN As String
    Private m_Sales_Invoice_Reg_YN As String
    ''' <summary>
    ''' Edit snapshot: BeginEdit fills it only when no edit is open, and CancelEdit copies it back;
    ''' outside an edit these values may be out of date.
    ''' </summary>
    Private m_OldReg_No_NR As Decimal?
    Private m_OldStore_ID As Decimal?
    Private m_OldIP_TX As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldMod_DT As DateTime?
    Private m_OldActiv_YN As String
    Private m_OldBill_Breakdown_ID As Decimal?
    Private m_OldOne_NR As Decimal?
    Private m_OldTwo_NR As Decimal?
    Private m_OldFive_Nr As Decimal?
    Private m_OldTen_Nr As Decimal?
    Private m_OldTwenty_NR As Decimal?
    Private m_OldFifty_NR As Decimal?
    Private m_OldHundred_NR As Decimal?
    Private m_OldLoose_Coins_NR As Decimal?
    Private m_OldRolled_Coins_NR As Decimal?
    Private m_OldOther_NR As Decimal?
    Private m_OldName_TX As String
    Private m_OldUse_Default_Starting_Cash_YN As String
    Private m_OldSales_Invoice_Reg_YN As String
    ''' <summary>
    ''' Accepted baseline: only AcceptChanges writes it, and the Original properties expose it
    ''' read-only; after the constructor with arguments it stays Nothing until AcceptChanges runs.
    ''' </summary>
    Private m_OrgReg_No_NR As Decimal?
    Private m_OrgStore_ID As Decimal?
    Private m_OrgIP_TX As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgMod_DT As DateTime?
    Private m_OrgActiv_YN As String
    Private m_OrgBill_Breakdown_ID As Decimal?
    Private m_OrgOne_NR As Decimal?
    Private m_OrgTwo_NR As Decimal?
    Private m_OrgFive_Nr As Decimal?
    Private m_OrgTen_Nr As Decimal?
    Private m_OrgTwenty_NR As Decimal?
    Private m_OrgFifty_NR As Decimal?
    Private m_OrgHundred_NR As Decimal?
    Private m_OrgLoose_Coins_NR As Decimal?
    Private m_OrgRolled_Coins_NR As Decimal?
    Private m_OrgOther_NR As Decimal?
    Private m_OrgName_TX As String
    Private m_OrgUse_Default_Starting_Cash_YN As String
    Private m_OrgSales_Invoice_Reg_YN As String

    ''' <summary>
    ''' Goes through the Activ_YN setter, so a change notification fires only when the value was not
    ''' already Y.
    ''' </summary>
    Public Overrides Sub LoadDefaults()
        Me.Activ_YN = "Y"
    End Sub


    ''' <summary>
    ''' Computed on each read and never stored, so it raises no change notification of its own. For
    ''' example, One_NR 3, Five_Nr 2, Twenty_NR 1, Loose_Coins_NR 0.75 and all other fields null
    ''' give 3 + 10 + 20 + 0.75 = 33.75.
    ''' </summary>
    Public ReadOnly Property Total As Decimal
        Get
            Return Tbtotal(One_NR) _
            + Tbtotal(Two_NR) * 2 _
            + Tbtotal(Five_Nr) * 5 _
            + Tbtotal(Ten_Nr) * 10 _
            + Tbtotal(Twenty_NR) * 20 _
            + Tbtotal(Fifty_NR) * 50 _
            + Tbtotal(Hundred_NR) * 100 _
            + Tbtotal(Loose_Coins_NR) _
            + Tbtotal(Rolled_Coins_NR) _
            + Tbtotal(Other_NR)
        End Get
    End Property

    ''' <summary>
    ''' Turns a null field into 0 and passes any other value through, so Total can add all ten
    ''' fields without checking each for null.
    ''' </summary>
    Private Function Tbtotal(d As System.Nullable(Of Decimal)) As decimal
        Dim getTbtotal As Decimal = 0
        ' On a nullable, IsNot Nothing tests HasValue, so a stored 0 passes the test and simply
        ' adds nothing.
        If d IsNot Nothing Then
            getTbtotal += d
        End If
        Return getTbtotal
    End Function

#Region "Constructors"
    ' Sets object to do not exists state
    Public Sub New()
        ' LoadNew comes from the base class; this constructor assigns no column itself, so every
        ' column starts as Nothing unless LoadNew sets it.
        LoadNew()
    End Sub
    ' Constructors and default LoadNew method where data passed in 
    Public Sub New(ByVal nReg_No_NR As Decimal?, ByVal nStore_ID As Decimal?, ByVal nIP_TX As String, ByVal nCreat_BY As String, ByVal nCreat_DT As DateTime?, ByVal nMod_BY As String, ByVal nMod_DT As DateTime?, ByVal nActiv_YN As String, ByVal nBill_Breakdown_ID As Decimal?, ByVal nOne_NR As Decimal?, ByVal nTwo_NR As Decimal?, ByVal nFive_Nr As Decimal?, ByVal nTen_Nr As Decimal?, ByVal nTwenty_NR As Decimal?, ByVal nFifty_NR As Decimal?, ByVal nHundred_NR As Decimal?, ByVal nLoose_Coins_NR As Decimal?, ByVal nRolled_Coins_NR As Decimal?, ByVal nOther_NR As Decimal?, ByVal nName_TX As String, ByVal nUse_Default_Starting_Cash_YN As String, ByVal nSales_Invoice_Reg_YN As String)
        ' Assigns the fields directly and does not call LoadNew, so no change notification fires
        ' and the Old and Org copies stay Nothing; call AcceptChanges afterwards if the Original
        ' properties should match these values.
        m_Reg_No_NR = nReg_No_NR
        m_Store_ID = nStore_ID
        m_IP_TX = nIP_TX
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Mod_DT = nMod_DT
        m_Activ_YN = nActiv_YN
        m_Bill_Breakdown_ID = nBill_Breakdown_ID
        m_One_NR = nOne_NR
        m_Two_NR = nTwo_NR
        m_Five_Nr = nFive_Nr
        m_Ten_Nr = nTen_Nr
        m_Twenty_NR = nTwenty_NR
        m_Fifty_NR = nFifty_NR
        m_Hundred_NR = nHundred_NR
        m_Loose_Coins_NR = nLoose_Coins_NR
        m_Rolled_Coins_NR = nRolled_Coins_NR
        m_Other_NR = nOther_NR
        m_Name_TX = nName_TX
        m_Use_Default_Starting_Cash_YN = nUse_Default_Starting_Cash_YN
        m_Sales_Invoice_Reg_YN = nSales_Invoice_Reg_YN
    End Sub

#End Region

#Region "Framework Code - Do not modify"

    ''' <summary>
    ''' Owning collection; CancelEdit uses it to take an object that is still new back out of the
    ''' list.
    ''' </summary>
    Friend m_ParentList As V_RegCollection
    ''' <summary>
    ''' The public setter lets a collection attach itself; with Nothing here, CancelEdit has no list
    ''' to remove the object from.
    ''' </summary>
    Public Property ParentList As V_RegCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_RegCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Makes the current values the new baseline for the Original properties and then runs the base
    ''' class step; the m_Old snapshot is left as it was.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgReg_No_NR = m_Reg_No_NR
        m_OrgStore_ID = m_Store_ID
        m_OrgIP_TX = m_IP_TX
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgActiv_YN = m_Activ_YN
        m_OrgBill_Breakdown_ID = m_Bill_Breakdown_ID
        m_OrgOne_NR = m_One_NR
        m_OrgTwo_NR = m_Two_NR
        m_OrgFive_Nr = m_Five_Nr
        m_OrgTen_Nr = m_Ten_Nr
        m_OrgTwenty_NR = m_Twenty_NR
        m_OrgFifty_NR = m_Fifty_NR
        m_OrgHundred_NR = m_Hundred_NR
        m_OrgLoose_Coins_NR = m_Loose_Coins_NR
        m_OrgRolled_Coins_NR = m_Rolled_Coins_NR
        m_OrgOther_NR = m_Other_NR
        m_OrgName_TX = m_Name_TX
        m_OrgUse_Default_Starting_Cash_YN = m_Use_Default_Starting_Cash_YN
        m_OrgSales_Invoice_Reg_YN = m_Sales_Invoice_Reg_YN
        MyBase.AcceptChanges()

    End Sub

    ''' <summary>
    ''' Takes the snapshot that a later CancelEdit restores.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit of an open edit takes a snapshot; repeated calls keep the
        ' earlier one, so CancelEdit returns to the state before the first call.
        If Not m_Editing Then
            m_OldReg_No_NR = m_Reg_No_NR
            m_OldStore_ID = m_Store_ID
            m_OldIP_TX = m_IP_TX
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldMod_DT = m_Mod_DT
            m_OldActiv_YN = m_Activ_YN
            m_OldBill_Breakdown_ID = m_Bill_Breakdown_ID
            m_OldOne_NR = m_One_NR
            m_OldTwo_NR = m_Two_NR
            m_OldFive_Nr = m_Five_Nr
            m_OldTen_Nr = m_Ten_Nr
            m_OldTwenty_NR = m_Twenty_NR
            m_OldFifty_NR = m_Fifty_NR
            m_OldHundred_NR = m_Hundred_NR
            m_OldLoose_Coins_NR = m_Loose_Coins_NR
            m_OldRolled_Coins_NR = m_Rolled_Coins_NR
            m_OldOther_NR = m_Other_NR
            m_OldName_TX = m_Name_TX
            m_OldUse_Default_Starting_Cash_YN = m_Use_Default_Starting_Cash_YN
            m_OldSales_Invoice_Reg_YN = m_Sales_Invoice_Reg_YN
        End If
        ' Set even when a snapshot already existed, so calling BeginEdit again while editing does
        ' nothing else.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot and ends the edit.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Values are restored only while an edit is open, because otherwise the m_Old fields may
        ' be out of date; the restore writes fields directly and raises no change notification.
        If Me.m_Editing Then
            m_Reg_No_NR = m_OldReg_No_NR
            m_Store_ID = m_OldStore_ID
            m_IP_TX = m_OldIP_TX
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Mod_DT = m_OldMod_DT
            m_Activ_YN = m_OldActiv_YN
            m_Bill_Breakdown_ID = m_OldBill_Breakdown_ID
            m_One_NR = m_OldOne_NR
            m_Two_NR = m_OldTwo_NR
            m_Five_Nr = m_OldFive_Nr
            m_Ten_Nr = m_OldTen_Nr
            m_Twenty_NR = m_OldTwenty_NR
            m_Fifty_NR = m_OldFifty_NR
            m_Hundred_NR = m_OldHundred_NR
            m_Loose_Coins_NR = m_OldLoose_Coins_NR
            m_Rolled_Coins_NR = m_OldRolled_Coins_NR
            m_Other_NR = m_OldOther_NR
            m_Name_TX = m_OldName_TX
            m_Use_Default_Starting_Cash_YN = m_OldUse_Default_Starting_Cash_YN
            m_Sales_Invoice_Reg_YN = m_OldSales_Invoice_Reg_YN
        End If
        ' Runs whether or not an edit was open: an object that is still flagged new and has a
        ' parent list removes itself from that list, so a cancelled new entry does not stay in the
        ' collection.
        If Me.m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#End Region

#Region "Public Properties"
    ' Property for internal primary key
    Public Property DtoGUID As Guid
        Get
            ' Plain field access with no change notification, unlike the column properties.
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property
    ' Property for REG_NO_NR
    Public Property Reg_No_NR As Decimal?
        Get
            ' Hands back the stored nullable as it is, with Nothing when no value is set.
            If Not m_Reg_No_NR.HasValue Then Return Nothing
            Return m_Reg_No_NR.Value
        End Get
        Set(value As Decimal?)
            ' Stores and notifies in three cases only: null to a value, a value to null, or two
            ' values that differ. Writing the same value again, or null over null, does nothing.
            ' Decimal equality ignores scale, so writing 1.00 over 1.0 keeps 1.0 stored and raises
            ' no notification.
            If value.HasValue And Not m_Reg_No_NR.HasValue Then
                m_Reg_No_NR = value
                NotifyPropertyChanged("Reg_No_NR")
            ElseIf m_Reg_No_NR.HasValue And Not value.HasValue Then
                m_Reg_No_NR = value
                Me.NotifyPropertyChanged("Reg_No_NR")
            ElseIf value.HasValue AndAlso m_Reg_No_NR.HasValue AndAlso Not value.Equals(m_Reg_No_NR) Then
                m_Reg_No_NR = value
                Me.NotifyPropertyChanged("Reg_No_NR")
            End If
        End Set
    End Property
    ' Property for STORE_ID
    Public Property Store_ID As Decimal?
        Get
            If Not m_Store_ID.HasValue Then Return Nothing
            Return m_Store_ID.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                Me.NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    ' Property for IP_TX
    Public Property IP_TX As String
        Get
            ' Returns the stored string unchanged, so an empty value can come back as either
            ' Nothing or an empty string.
            Return m_IP_TX
        End Get
        Set(value As String)
            ' For text, Nothing and the empty string count as the same empty state: writing one
            ' over the other stores nothing, so the field keeps whichever empty form it had.
            ' String.Equals is ordinal and case-sensitive, so a change of letter case alone is
            ' stored and notified.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_IP_TX) Then
                m_IP_TX = value
                NotifyPropertyChanged("IP_TX")
            ElseIf Not String.IsNullOrEmpty(m_IP_TX) And String.IsNullOrEmpty(value) Then
                m_IP_TX = value
                Me.NotifyPropertyChanged("IP_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_IP_TX) AndAlso Not value.Equals(m_IP_TX) Then
                m_IP_TX = value
                Me.NotifyPropertyChanged("IP_TX")
            End If
        End Set
    End Property
    ' Property for CREAT_BY
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(value) Then
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not value.Equals(m_Creat_BY) Then
                m_Creat_BY = value
                Me.NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ' Property for CREAT_DT
    Public Property Creat_DT As DateTime?
        Get
            ' DateTime equality compares the full value, so a change in time of day alone counts
            ' as a change and is notified.
            If Not m_Creat_DT.HasValue Then Return Nothing
            Return m_Creat_DT.Value
        End Get
        Set(value As DateTime?)
            If value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf m_Creat_DT.HasValue And Not value.HasValue Then
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            ElseIf value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not value.Equals(m_Creat_DT) Then
                m_Creat_DT = value
                Me.NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ' Property for MOD_BY
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(value) Then
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not value.Equals(m_Mod_BY) Then
                m_Mod_BY = value
                Me.NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ' Property for MOD_DT
    Public Property Mod_DT As DateTime?
        Get
            If Not m_Mod_DT.HasValue Then Return Nothing
            Return m_Mod_DT.Value
        End Get
        Set(value As DateTime?)
            If value.HasValue And Not m_Mod_DT.HasValue Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf m_Mod_DT.HasValue And Not value.HasValue Then
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            ElseIf value.HasValue AndAlso m_Mod_DT.HasValue AndAlso Not value.Equals(m_Mod_DT) Then
                m_Mod_DT = value
                Me.NotifyPropertyChanged("Mod_DT")
            End If
        End Set
    End Property
    ' Property for ACTIV_YN
    Public Property Activ_YN As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            ' Same text rule as IP_TX; LoadDefaults writes Y through this setter.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                Me.NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ' Property for BILL_BREAKDOWN_ID
    Public Property Bill_Breakdown_ID As Decimal?
        Get
            If Not m_Bill_Breakdown_ID.HasValue Then Return Nothing
            Return m_Bill_Breakdown_ID.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Bill_Breakdown_ID.HasValue Then
                m_Bill_Breakdown_ID = value
                NotifyPropertyChanged("Bill_Breakdown_ID")
            ElseIf m_Bill_Breakdown_ID.HasValue And Not value.HasValue Then
                m_Bill_Breakdown_ID = value
                Me.NotifyPropertyChanged("Bill_Breakdown_ID")
            ElseIf value.HasValue AndAlso m_Bill_Breakdown_ID.HasValue AndAlso Not value.Equals(m_Bill_Breakdown_ID) Then
                m_Bill_Breakdown_ID = value
                Me.NotifyPropertyChanged("Bill_Breakdown_ID")
            End If
        End Set
    End Property
    ' Property for ONE_NR
    Public Property One_NR As Decimal?
        Get
            If Not m_One_NR.HasValue Then Return Nothing
            Return m_One_NR.Value
        End Get
        Set(value As Decimal?)
            ' One_NR through Hundred_NR follow the same nullable rule as Reg_No_NR; each
            ' notification names only the changed field and not Total, even though Total reads it.
            If value.HasValue And Not m_One_NR.HasValue Then
                m_One_NR = value
                NotifyPropertyChanged("One_NR")
            ElseIf m_One_NR.HasValue And Not value.HasValue Then
                m_One_NR = value
                Me.NotifyPropertyChanged("One_NR")
            ElseIf value.HasValue AndAlso m_One_NR.HasValue AndAlso Not value.Equals(m_One_NR) Then
                m_One_NR = value
                Me.NotifyPropertyChanged("One_NR")
            End If
        End Set
    End Property
    ' Property for TWO_NR
    Public Property Two_NR As Decimal?
        Get
            If Not m_Two_NR.HasValue Then Return Nothing
            Return m_Two_NR.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Two_NR.HasValue Then
                m_Two_NR = value
                NotifyPropertyChanged("Two_NR")
            ElseIf m_Two_NR.HasValue And Not value.HasValue Then
                m_Two_NR = value
                Me.NotifyPropertyChanged("Two_NR")
            ElseIf value.HasValue AndAlso m_Two_NR.HasValue AndAlso Not value.Equals(m_Two_NR) Then
                m_Two_NR = value
                Me.NotifyPropertyChanged("Two_NR")
            End If
        End Set
    End Property
    ' Property for FIVE_NR
    Public Property Five_Nr As Decimal?
        Get
            If Not m_Five_Nr.HasValue Then Return Nothing
            Return m_Five_Nr.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Five_Nr.HasValue Then
                m_Five_Nr = value
                NotifyPropertyChanged("Five_Nr")
            ElseIf m_Five_Nr.HasValue And Not value.HasValue Then
                m_Five_Nr = value
                Me.NotifyPropertyChanged("Five_Nr")
            ElseIf value.HasValue AndAlso m_Five_Nr.HasValue AndAlso Not value.Equals(m_Five_Nr) Then
                m_Five_Nr = value
                Me.NotifyPropertyChanged("Five_Nr")
            End If
        End Set
    End Property
    ' Property for TEN_NR
    Public Property Ten_Nr As Decimal?
        Get
            If Not m_Ten_Nr.HasValue Then Return Nothing
            Return m_Ten_Nr.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Ten_Nr.HasValue Then
                m_Ten_Nr = value
                NotifyPropertyChanged("Ten_Nr")
            ElseIf m_Ten_Nr.HasValue And Not value.HasValue Then
                m_Ten_Nr = value
                Me.NotifyPropertyChanged("Ten_Nr")
            ElseIf value.HasValue AndAlso m_Ten_Nr.HasValue AndAlso Not value.Equals(m_Ten_Nr) Then
                m_Ten_Nr = value
                Me.NotifyPropertyChanged("Ten_Nr")
            End If
        End Set
    End Property
    ' Property for TWENTY_NR
    Public Property Twenty_NR As Decimal?
        Get
            If Not m_Twenty_NR.HasValue Then Return Nothing
            Return m_Twenty_NR.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Twenty_NR.HasValue Then
                m_Twenty_NR = value
                NotifyPropertyChanged("Twenty_NR")
            ElseIf m_Twenty_NR.HasValue And Not value.HasValue Then
                m_Twenty_NR = value
                Me.NotifyPropertyChanged("Twenty_NR")
            ElseIf value.HasValue AndAlso m_Twenty_NR.HasValue AndAlso Not value.Equals(m_Twenty_NR) Then
                m_Twenty_NR = value
                Me.NotifyPropertyChanged("Twenty_NR")
            End If
        End Set
    End Property
    ' Property for FIFTY_NR
    Public Property Fifty_NR As Decimal?
        Get
            If Not m_Fifty_NR.HasValue Then Return Nothing
            Return m_Fifty_NR.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Fifty_NR.HasValue Then
                m_Fifty_NR = value
                NotifyPropertyChanged("Fifty_NR")
            ElseIf m_Fifty_NR.HasValue And Not value.HasValue Then
                m_Fifty_NR = value
                Me.NotifyPropertyChanged("Fifty_NR")
            ElseIf value.HasValue AndAlso m_Fifty_NR.HasValue AndAlso Not value.Equals(m_Fifty_NR) Then
                m_Fifty_NR = value
                Me.NotifyPropertyChanged("Fifty_NR")
            End If
        End Set
    End Property
    ' Property for HUNDRED_NR
    Public Property Hundred_NR As Decimal?
        Get
            If Not m_Hundred_NR.HasValue Then Return Nothing
            Return m_Hundred_NR.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Hundred_NR.HasValue Then
                m_Hundred_NR = value
                NotifyPropertyChanged("Hundred_NR")
            ElseIf m_Hundred_NR.HasValue And Not value.HasValue Then
                m_Hundred_NR = value
                Me.NotifyPropertyChanged("Hundred_NR")
            ElseIf value.HasValue AndAlso m_Hundred_NR.HasValue AndAlso Not value.Equals(m_Hundred_NR) Then
                m_Hundred_NR = value
                Me.NotifyPropertyChanged("Hundred_NR")
            End If
        End Set
    End Property
    ' Property for LOOSE_COINS_NR
    Public Property Loose_Coins_NR As Decimal?
        Get
            If Not m_Loose_Coins_NR.HasValue Then Return Nothing
            Return m_Loose_Coins_NR.Value
        End Get
        Set(value As Decimal?)
            ' Same nullable rule; Total adds this value without a multiplier.
            If value.HasValue And Not m_Loose_Coins_NR.HasValue Then
                m_Loose_Coins_NR = value
                NotifyPropertyChanged("Loose_Coins_NR")
            ElseIf m_Loose_Coins_NR.HasValue And Not value.HasValue Then
                m_Loose_Coins_NR = value
                Me.NotifyPropertyChanged("Loose_Coins_NR")
            ElseIf value.HasValue AndAlso m_Loose_Coins_NR.HasValue AndAlso Not value.Equals(m_Loose_Coins_NR) Then
                m_Loose_Coins_NR = value
                Me.NotifyPropertyChanged("Loose_Coins_NR")
            End If
        End Set
    End Property
    ' Property for ROLLED_COINS_NR
    Public Property Rolled_Coins_NR As Decimal?
        Get
            If Not m_Rolled_Coins_NR.HasValue Then Return Nothing
            Return m_Rolled_Coins_NR.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Rolled_Coins_NR.HasValue Then
                m_Rolled_Coins_NR = value
                NotifyPropertyChanged("Rolled_Coins_NR")
            ElseIf m_Rolled_Coins_NR.HasValue And Not value.HasValue Then
                m_Rolled_Coins_NR = value
                Me.NotifyPropertyChanged("Rolled_Coins_NR")
            ElseIf value.HasValue AndAlso m_Rolled_Coins_NR.HasValue AndAlso Not value.Equals(m_Rolled_Coins_NR) Then
                m_Rolled_Coins_NR = value
                Me.NotifyPropertyChanged("Rolled_Coins_NR")
            End If
        End Set
    End Property
    ' Property for OTHER_NR
    Public Property Other_NR As Decimal?
        Get
            If Not m_Other_NR.HasValue Then Return Nothing
            Return m_Other_NR.Value
        End Get
        Set(value As Decimal?)
            If value.HasValue And Not m_Other_NR.HasValue Then
                m_Other_NR = value
                NotifyPropertyChanged("Other_NR")
            ElseIf m_Other_NR.HasValue And Not value.HasValue Then
                m_Other_NR = value
                Me.NotifyPropertyChanged("Other_NR")
            ElseIf value.HasValue AndAlso m_Other_NR.HasValue AndAlso Not value.Equals(m_Other_NR) Then
                m_Other_NR = value
                Me.NotifyPropertyChanged("Other_NR")
            End If
        End Set
    End Property
    ' Property for NAME_TX
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                Me.NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ' Property for USE_DEFAULT_STARTING_CASH_YN
    Public Property Use_Default_Starting_Cash_YN As String
        Get
            Return m_Use_Default_Starting_Cash_YN
        End Get
        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) Then
                m_Use_Default_Starting_Cash_YN = value
                NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
            ElseIf Not String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) And String.IsNullOrEmpty(value) Then
                m_Use_Default_Starting_Cash_YN = value
                Me.NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) AndAlso Not value.Equals(m_Use_Default_Starting_Cash_YN) Then
                m_Use_Default_Starting_Cash_YN = value
                Me.NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
            End If
        End Set
    End Property

    Public Property Sales_Invoice_Reg_YN As String
        Get
            Return m_Sales_Invoice_Reg_YN
        End Get
        Set(value As String)
            ' Follows the same rule as the other text fields, so an empty string written over
            ' Nothing leaves Nothing stored.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Sales_Invoice_Reg_YN) Then
                m_Sales_Invoice_Reg_YN = value
                NotifyPropertyChanged("Sales_Invoice_Reg_YN")
            ElseIf Not String.IsNullOrEmpty(m_Sales_Invoice_Reg_YN) And String.IsNullOrEmpty(value) Then
                m_Sales_Invoice_Reg_YN = value
                Me.NotifyPropertyChanged("Sales_Invoice_Reg_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Sales_Invoice_Reg_YN) AndAlso Not value.Equals(m_Sales_Invoice_Reg_YN) Then
                m_Sales_Invoice_Reg_YN = value
                Me.NotifyPropertyChanged("Sales_Invoice_Reg_YN")
            End If
        End Set
    End Property
    ' Original Property for REG_NO_NR
    Public ReadOnly Property OriginalReg_No_NR As Decimal?
        Get
            ' The Original properties return the baseline from the last AcceptChanges, not the
            ' BeginEdit snapshot; comparing them with the current properties shows what has
            ' changed since that accept.
            Return m_OrgReg_No_NR
        End Get
    End Property
    ' Original Property for STORE_ID
    Public ReadOnly Property OriginalStore_ID As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    ' Original Property for IP_TX
    Public ReadOnly Property OriginalIP_TX As String
        Get
            Return m_OrgIP_TX
        End Get
    End Property
    ' Original Property for CREAT_BY
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    ' Original Property for CREAT_DT
    Public ReadOnly Property OriginalCreat_DT As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    ' Original Property for MOD_BY
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    ' Original Property for MOD_DT
    Public ReadOnly Property OriginalMod_DT As DateTime?
        Get
            Return m_OrgMod_DT
        End Get
    End Property
    ' Original Property for ACTIV_YN
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    ' Original Property for BILL_BREAKDOWN_ID
    Public ReadOnly Property OriginalBill_Breakdown_ID As Decimal?
        Get
            Return m_OrgBill_Breakdown_ID
        End Get
    End Property
    ' Original Property for ONE_NR
    Public ReadOnly Property OriginalOne_NR As Decimal?
        Get
            Return m_OrgOne_NR
        End Get
    End Property
    ' Original Property for TWO_NR
    Public ReadOnly Property OriginalTwo_NR As Decimal?
        Get
            Return m_OrgTwo_NR
        End Get
    End Property
    ' Original Property for FIVE_NR
    Public ReadOnly Property OriginalFive_Nr As Decimal?
        Get
            Return m_OrgFive_Nr
        End Get
    End Property
    ' Original Property for TEN_NR
    Public ReadOnly Property OriginalTen_Nr As Decimal?
        Get
            Return m_OrgTen_Nr
        End Get
    End Property
    ' Original Property for TWENTY_NR
    Public ReadOnly Property OriginalTwenty_NR As Decimal?
        Get
            Return m_OrgTwenty_NR
        End Get
    End Property
    ' Original Property for FIFTY_NR
    Public ReadOnly Property OriginalFifty_NR As Decimal?
        Get
            Return m_OrgFifty_NR
        End Get
    End Property
    ' Original Property for HUNDRED_NR
    Public ReadOnly Property OriginalHundred_NR As Decimal?
        Get
            Return m_OrgHundred_NR
        End Get
    End Property
    ' Original Property for LOOSE_COINS_NR
    Public ReadOnly Property OriginalLoose_Coins_NR As Decimal?
        Get
            Return m_OrgLoose_Coins_NR
        End Get
    End Property
    ' Original Property for ROLLED_COINS_NR
    Public ReadOnly Property OriginalRolled_Coins_NR As Decimal?
        Get
            Return m_OrgRolled_Coins_NR
        End Get
    End Property
    ' Original Property for OTHER_NR
    Public ReadOnly Property OriginalOther_NR As Decimal?
        Get
            Return m_OrgOther_NR
        End Get
    End Property
    ' Original Property for NAME_TX
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    ' Original Property for USE_DEFAULT_STARTING_CASH_YN
    Public ReadOnly Property OriginalUse_Default_Starting_Cash_YN As String
        Get
            Return m_OrgUse_Default_Starting_Cash_YN
        End Get
    End Property

    Public ReadOnly Property OriginalSales_Invoice_Reg_YN As String
        Get
            Return m_OrgSales_Invoice_Reg_YN
        End Get
    End Property

    ''' <summary>
    ''' Reports Reg_No_NR as the key; while the register number is unset, the boxed nullable is
    ''' Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Me.Reg_No_NR
        End Get
    End Property

#End Region

#Region "DTO Support"
    ' Load data from data tranfer object
    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_Reg)
        ' Loads and accepts in one step, so the loaded values also become the Original baseline.
        LoadDataFromDto(dto, True)
    End Sub
    Public Sub LoadDataFromDto(dto As PosCommon.dtoV_Reg, Accept As Boolean)
        ' All column writes below happen between StartDataLoad and EndDataLoad, which come from
        ' the base class.
        StartDataLoad()
        m_Dto = dto
        ' DtoGUID and IsDeleted are set first; the columns then go through their setters, so a
        ' value equal to the current one is skipped and a null or empty transfer value clears a
        ' column that held something.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Me.Reg_No_NR = dto.Reg_No_NR
        Me.Store_ID = dto.Store_ID
        Me.IP_TX = dto.IP_TX
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Mod_DT = dto.Mod_DT
        Me.Activ_YN = dto.Activ_YN
        Me.Bill_Breakdown_ID = dto.Bill_Breakdown_ID
        Me.One_NR = dto.One_NR
        Me.Two_NR = dto.Two_NR
        Me.Five_Nr = dto.Five_Nr
        Me.Ten_Nr = dto.Ten_Nr
        Me.Twenty_NR = dto.Twenty_NR
        Me.Fifty_NR = dto.Fifty_NR
        Me.Hundred_NR = dto.Hundred_NR
        Me.Loose_Coins_NR = dto.Loose_Coins_NR
        Me.Rolled_Coins_NR = dto.Rolled_Coins_NR
        Me.Other_NR = dto.Other_NR
        Me.Name_TX = dto.Name_TX
        Me.Use_Default_Starting_Cash_YN = dto.Use_Default_Starting_Cash_YN
        Me.Sales_Invoice_Reg_YN = dto.Sales_Invoice_Reg_YN
        EndDataLoad()
        ' With Accept False, the Original properties keep reporting the values accepted before
        ' this load.
        If Accept Then AcceptChanges()
        ' Runs last, after AcceptChanges when Accept is True.
        LoadDataInChildDtos()
    End Sub
    ' Get Data Transfer Object populated from current object values
    Public Function GetDto() As PosCommon.dtoV_Reg
        ' Builds a new transfer object on every call and keeps it in m_Dto, so an instance
        ' returned earlier does not reflect later changes.
        m_Dto = New PosCommon.dtoV_Reg()
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' An inserted object is flagged only IsInserted; HasChanges is set only for an object that
        ' is not inserted, and neither flag is set here when nothing changed.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' The current values are sent, not the Original baseline.
        m_Dto.Reg_No_NR = Me.Reg_No_NR
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.IP_TX = Me.IP_TX
        m_Dto.Creat_BY = Me.Creat_BY
        m_Dto.Creat_DT = Me.Creat_DT
        m_Dto.Mod_BY = Me.Mod_BY
        m_Dto.Mod_DT = Me.Mod_DT
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Bill_Breakdown_ID = Me.Bill_Breakdown_ID
        m_Dto.One_NR = Me.One_NR
        m_Dto.Two_NR = Me.Two_NR
        m_Dto.Five_Nr = Me.Five_Nr
        m_Dto.Ten_Nr = Me.Ten_Nr
        m_Dto.Twenty_NR = Me.Twenty_NR
        m_Dto.Fifty_NR = Me.Fifty_NR
        m_Dto.Hundred_NR = Me.Hundred_NR
        m_Dto.Loose_Coins_NR = Me.Loose_Coins_NR
        m_Dto.Rolled_Coins_NR = Me.Rolled_Coins_NR
        m_Dto.Other_NR = Me.Other_NR
        m_Dto.Name_TX = Me.Name_TX
        m_Dto.Use_Default_Starting_Cash_YN = Me.Use_Default_Starting_Cash_YN
        m_Dto.Sales_Invoice_Reg_YN = Me.Sales_Invoice_Reg_YN
        ' Child objects are gathered after this object's fields are filled and before the object
        ' is returned.
        GetChildDtos()
        Return m_Dto
    End Function

    ' Create a deep copy of the current object
    Public Function GetClone() As V_Reg
        ' Built with the parameterless constructor and then the property setters, so the clone
        ' raises a change notification for each value that differs from what the constructor left.
        ' DtoGUID, IsDeleted, ParentList and the Old and Org copies are not copied, so the clone's
        ' Original values stay at whatever the constructor left.
        Return New V_Reg() With {.Reg_No_NR = Me.Reg_No_NR, .Store_ID = Me.Store_ID, .IP_TX = Me.IP_TX, .Creat_BY = Me.Creat_BY, .Creat_DT = Me.Creat_DT, .Mod_BY = Me.Mod_BY, .Mod_DT = Me.Mod_DT, .Activ_YN = Me.Activ_YN, .Bill_Breakdown_ID = Me.Bill_Breakdown_ID, .One_NR = Me.One_NR, .Two_NR = Me.Two_NR, .Five_Nr = Me.Five_Nr, .Ten_Nr = Me.Ten_Nr, .Twenty_NR = Me.Twenty_NR, .Fifty_NR = Me.Fifty_NR, .Hundred_NR = Me.Hundred_NR, .Loose_Coins_NR = Me.Loose_Coins_NR, .Rolled_Coins_NR = Me.Rolled_Coins_NR, .Other_NR = Me.Other_NR, .Name_TX = Me.Name_TX, .Use_Default_Starting_Cash_YN = Me.Use_Default_Starting_Cash_YN, .Sales_Invoice_Reg_YN = Me.Sales_Invoice_Reg_YN}
    End Function

#End Region

End Class
