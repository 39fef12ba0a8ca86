' Holds one row of user starting-cash data: per-denomination counts, coin and other amounts, and
' user and store fields, with a computed Total. Each field has three copies: the current value, an
' Old snapshot taken by BeginEdit and restored by CancelEdit, and an Org baseline written by
' AcceptChanges and exposed through the Original* properties. Data comes in through
' LoadDataFromDto, which sets each property between StartDataLoad and EndDataLoad and by default
' accepts the result as the baseline. Data goes out through GetDto, which builds a fresh dto
' flagged as inserted or changed. Property setters store and notify only on a real change, and
' they treat Nothing and the empty string as the same value.
Imports System
Imports System.Collections.Generic
Imports GalriVik
Partial Public Class V_UserStartingCash
    Inherits BaseBizDataObject

#Region " Data Object Declarations "

    ''' <summary>
    ''' Identity carried with the dto. LoadDataFromDto copies it in and GetDto copies it back out,
    ''' so a dto round trip keeps the same GUID; GetClone does not copy it.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' The dto most recently loaded by LoadDataFromDto, or built by GetDto. Each GetDto call
    ''' replaces it with a new instance.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_UserStartingCash

    ''' <summary>
    ''' Current values. The public properties read and write these, and Total and GetDto are
    ''' computed from them.
    ''' </summary>
    Private m_UserId As Decimal?
    Private m_Creat_BY As String
    Private m_Creat_DT As DateTime?
    Private m_Mod_BY As String
    Private m_Change_Dt As DateTime?
    Private m_Activ_YN As String
    Private m_Bill_Breakdown_ID As Decimal?
    Private m_One_NR As Decimal?
    Private m_Two_NR As Decimal?
    Private m_Five_Nr As Decimal?
    Private m_Ten_Nr As Decimal?
    Private m_Twenty_NR As Decimal?
    Private m_Fifty_NR As Decimal?
    Private m_Hundred_NR As Decimal?
    Private m_Loose_Coins_NR As Decimal?
    Private m_Rolled_Coins_NR As Decimal?
    Private m_Other_NR As Decimal?
    Private m_Name_TX As String
    Private m_Use_Default_Starting_Cash_YN As String
    Private m_Name As String
    Private m_UserNum As Decimal?
    Private m_POS_Security_GP As Decimal?
    Private m_UserName As String
    Private m_Email_TX As String
    Private m_Store_ID As Decimal?
    ''' <summary>
    ''' Snapshot of the current values written by the first BeginEdit of an edit session. CancelEdit
    ''' copies it back over the current values.
    ''' </summary>
    Private m_OldUserId As Decimal?
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As DateTime?
    Private m_OldMod_BY As String
    Private m_OldChange_Dt As DateTime?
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
    Private m_OldName As String
    Private m_OldUserNum As Decimal?
    Private m_OldPOS_Security_GP As Decimal?
    Private m_OldUserName As String
    Private m_OldEmail_TX As String
    Private m_OldStore_ID As Decimal?
    ''' <summary>
    ''' Baseline written by AcceptChanges and read only through the Original* properties. Edits made
    ''' after the last AcceptChanges do not touch it.
    ''' </summary>
    Private m_OrgUserId As Decimal?
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As DateTime?
    Private m_OrgMod_BY As String
    Private m_OrgChange_Dt As DateTime?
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
    Private m_OrgName As String
    Private m_OrgUserNum As Decimal?
    Private m_OrgPOS_Security_GP As Decimal?
    Private m_OrgUserName As String
    Private m_OrgEmail_TX As String
    Private m_OrgStore_ID As Decimal?

#End Region 'Data Object Declarations

#Region " Base Business Object Code "

    ''' <summary>
    ''' Owning collection, if any. CancelEdit uses it to remove an object that is still new, and the
    ''' ParentList property exposes the same field.
    ''' </summary>
    Friend m_ParentList As V_UserStartingCashCollection
    ''' <summary>
    ''' Goes through the Activ_YN setter rather than the field, so a change notification fires when
    ''' the flag was previously Nothing or empty.
    ''' </summary>
    Public Overrides Sub LoadDefaults()

        Activ_YN = "Y"

    End Sub
    ''' <summary>
    ''' This property returns the total value from all of the denominations.
    ''' </summary>
    Public ReadOnly Property Total As Decimal
        Get
            ' Counts for the 1, 2, 5, 10, 20, 50 and 100 denominations are multiplied by their
            ' face value, while loose coins, rolled coins and other are added as plain amounts.
            ' For example, One_NR=3, Five_Nr=2, Twenty_NR=1 and Loose_Coins_NR=1.25 gives 3 + 10 +
            ' 20 + 1.25 = 34.25. Fields left as Nothing add zero.
            Return Tbtotal(One_NR) + Tbtotal(Two_NR) * 2 + Tbtotal(Five_Nr) * 5 + Tbtotal(Ten_Nr) * 10 + Tbtotal(Twenty_NR) * 20 + Tbtotal(Fifty_NR) * 50 + Tbtotal(Hundred_NR) * 100 + Tbtotal(Loose_Coins_NR) + Tbtotal(Rolled_Coins_NR) + Tbtotal(Other_NR)
        End Get
    End Property
    ''' <summary>
    ''' Turns a nullable amount into a plain Decimal, mapping Nothing to 0. This lets Total add
    ''' every field without a null check and never return Nothing.
    ''' </summary>
    Private Function Tbtotal(ByVal d As Decimal?) As Decimal
        Dim t = 0D
        ' Without this check, reading d.Value on an empty nullable would throw, so unset counts
        ' become 0 instead.
        If d.HasValue Then
            t += d.Value
        End If

        Return t
    End Function
    ''' <summary>
    ''' Runs LoadNew from the base object for its new-object setup. The valued constructor below
    ''' does not call it.
    ''' </summary>
    Public Sub New()
        ''constructor
        LoadNew()
    End Sub
    ''' <summary>
    ''' Writes the fields directly instead of using the setters, so no change notifications are
    ''' raised. The Org and Old copies stay unset until AcceptChanges or BeginEdit run, and LoadNew
    ''' is not called.
    ''' </summary>
    Public Sub New(ByVal nUserId As Decimal?, ByVal nCreat_BY As String, ByVal nCreat_DT As DateTime?, ByVal nMod_BY As String, ByVal nChange_Dt As DateTime?, ByVal nActiv_YN As String, ByVal nBill_Breakdown_ID As Decimal?, ByVal nOne_NR As Decimal?, ByVal nTwo_NR As Decimal?, ByVal nFive_Nr As Decimal?, ByVal nTen_Nr As Decimal?, ByVal nTwenty_NR As Decimal?, ByVal nFifty_NR As Decimal?, ByVal nHundred_NR As Decimal?, ByVal nLoose_Coins_NR As Decimal?, ByVal nRolled_Coins_NR As Decimal?, ByVal nOther_NR As Decimal?, ByVal nName_TX As String, ByVal nUse_Default_Starting_Cash_YN As String, ByVal nName As String, ByVal nUserNum As Decimal?, ByVal nPOS_Security_GP As Decimal?, ByVal nUserName As String, ByVal nEmail_TX As String, ByVal nStore_ID As Decimal?)
        ''contstructor with values
        m_UserId = nUserId
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Change_Dt = nChange_Dt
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
        m_Name = nName
        m_UserNum = nUserNum
        m_POS_Security_GP = nPOS_Security_GP
        m_UserName = nUserName
        m_Email_TX = nEmail_TX
        m_Store_ID = nStore_ID
    End Sub
    ''' <summary>
    ''' Plain accessor over m_ParentList with no notification. Setting it is what lets CancelEdit
    ''' remove a new object from its collection.
    ''' </summary>
    Public Property ParentList As V_UserStartingCashCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal Value As V_UserStartingCashCollection)
            m_ParentList = Value
        End Set
    End Property
    ''' <summary>
    ''' Makes the current values the new baseline for the Original* properties, then lets the base
    ''' class update its own change-tracking state.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ''populate original values with current values
        m_OrgUserId = m_UserId
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgChange_Dt = m_Change_Dt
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
        m_OrgName = m_Name
        m_OrgUserNum = m_UserNum
        m_OrgPOS_Security_GP = m_POS_Security_GP
        m_OrgUserName = m_UserName
        m_OrgEmail_TX = m_Email_TX
        m_OrgStore_ID = m_Store_ID
        ' Called after the Org copies are filled, so the base class sees the baseline already in
        ' place.
        MyBase.AcceptChanges()
    End Sub
    ''' <summary>
    ''' Starts an edit session by snapshotting the current values into the Old fields.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is already in progress. A second BeginEdit
        ' therefore keeps the first snapshot, and CancelEdit rolls back to the state before the
        ' earliest BeginEdit.
        If Not Me.m_Editing Then
            m_OldUserId = m_UserId
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldChange_Dt = m_Change_Dt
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
            m_OldName = m_Name
            m_OldUserNum = m_UserNum
            m_OldPOS_Security_GP = m_POS_Security_GP
            m_OldUserName = m_UserName
            m_OldEmail_TX = m_Email_TX
            m_OldStore_ID = m_Store_ID
        End If
        ' Set unconditionally. It stays True until CancelEdit or base-class code clears it.
        Me.m_Editing = True
    End Sub
    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot. Values are written to the fields directly, so
    ''' listeners get no change notifications for the restored values.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' Without an active edit the Old fields may be stale or empty, so nothing is restored.
        If Me.m_Editing Then
            m_UserId = m_OldUserId
            m_Creat_BY = m_OldCreat_BY
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Change_Dt = m_OldChange_Dt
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
            m_Name = m_OldName
            m_UserNum = m_OldUserNum
            m_POS_Security_GP = m_OldPOS_Security_GP
            m_UserName = m_OldUserName
            m_Email_TX = m_OldEmail_TX
            m_Store_ID = m_OldStore_ID
        End If
        ' Checked independently of m_Editing. A new object is removed from its parent list on any
        ' CancelEdit, even one made without a prior BeginEdit.
        If Me.m_NewObject Then
            ''we are cancelling edits on a new object, so kill it
            If Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        End If
        ' Ends the session, so the next BeginEdit takes a fresh snapshot.
        Me.m_Editing = False
    End Sub

#End Region 'Base Business Object Code

#Region " Properties "

    ''' <summary>
    ''' Plain accessor. Unlike the data properties, it raises no change notification.
    ''' </summary>
    Public Property DtoGUID As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' Key value; PkId returns it.
    ''' </summary>
    Public Property UserId As Decimal?
        Get
            Return m_UserId
        End Get
        Set(ByVal Value As Decimal?)
            ' The setter handles three cases: gaining a value, losing a value, or changing from
            ' one value to another. Setting the same value, or Nothing over Nothing, falls through
            ' every branch and neither stores nor notifies.
            If Value.HasValue And Not m_UserId.HasValue Then
                m_UserId = Value
                NotifyPropertyChanged("UserId")
            ElseIf Not Value.HasValue And m_UserId.HasValue Then
                m_UserId = Value
                NotifyPropertyChanged("UserId")
            ElseIf Value.HasValue AndAlso m_UserId.HasValue AndAlso Not Value.Equals(m_UserId) Then
                ' Reached only when both sides have values. Decimal equality ignores scale, so
                ' setting 5.00 over a stored 5.0 is not a change: the old 5.0 is kept and no
                ' notification is raised.
                m_UserId = Value
                NotifyPropertyChanged("UserId")
            End If
        End Set
    End Property
    ''' <summary>
    ''' String setters treat Nothing and "" as equal. Setting "" over Nothing, or Nothing over "",
    ''' matches no branch, so the field keeps its previous form and no notification fires.
    ''' </summary>
    Public Property Creat_BY As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal Value As String)
            ' The first branch handles a non-empty value replacing an empty one. The second branch
            ' clears to whatever empty form was passed in. The third branch runs only for two
            ' different non-empty strings, compared case-sensitively by String.Equals.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Not Value.Equals(m_Creat_BY) Then
                m_Creat_BY = Value
                NotifyPropertyChanged("Creat_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-case change rule as UserId.
    ''' </summary>
    Public Property Creat_DT As DateTime?
        Get
            Return m_Creat_DT
        End Get
        Set(ByVal Value As DateTime?)
            ' DateTime equality compares ticks only, so a value that differs only in DateTimeKind
            ' is treated as unchanged and is not stored.
            If Value.HasValue And Not m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Not Value.HasValue And m_Creat_DT.HasValue Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            ElseIf Value.HasValue AndAlso m_Creat_DT.HasValue AndAlso Not Value.Equals(m_Creat_DT) Then
                m_Creat_DT = Value
                NotifyPropertyChanged("Creat_DT")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same empty-equals-Nothing rule as Creat_BY.
    ''' </summary>
    Public Property Mod_BY As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Not Value.Equals(m_Mod_BY) Then
                m_Mod_BY = Value
                NotifyPropertyChanged("Mod_BY")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same tick-based comparison as Creat_DT.
    ''' </summary>
    Public Property Change_Dt As DateTime?
        Get
            Return m_Change_Dt
        End Get
        Set(ByVal Value As DateTime?)
            If Value.HasValue And Not m_Change_Dt.HasValue Then
                m_Change_Dt = Value
                NotifyPropertyChanged("Change_Dt")
            ElseIf Not Value.HasValue And m_Change_Dt.HasValue Then
                m_Change_Dt = Value
                NotifyPropertyChanged("Change_Dt")
            ElseIf Value.HasValue AndAlso m_Change_Dt.HasValue AndAlso Not Value.Equals(m_Change_Dt) Then
                m_Change_Dt = Value
                NotifyPropertyChanged("Change_Dt")
            End If
        End Set
    End Property
    ''' <summary>
    ''' LoadDefaults sets this to "Y". Like the other string setters, an empty value does not
    ''' replace Nothing.
    ''' </summary>
    Public Property Activ_YN As String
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
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not Value.Equals(m_Activ_YN) Then
                m_Activ_YN = Value
                NotifyPropertyChanged("Activ_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-case change rule as UserId.
    ''' </summary>
    Public Property Bill_Breakdown_ID As Decimal?
        Get
            Return m_Bill_Breakdown_ID
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Bill_Breakdown_ID.HasValue Then
                m_Bill_Breakdown_ID = Value
                NotifyPropertyChanged("Bill_Breakdown_ID")
            ElseIf Not Value.HasValue And m_Bill_Breakdown_ID.HasValue Then
                m_Bill_Breakdown_ID = Value
                NotifyPropertyChanged("Bill_Breakdown_ID")
            ElseIf Value.HasValue AndAlso m_Bill_Breakdown_ID.HasValue AndAlso Not Value.Equals(m_Bill_Breakdown_ID) Then
                m_Bill_Breakdown_ID = Value
                NotifyPropertyChanged("Bill_Breakdown_ID")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Added to Total as-is, so a count of 7 contributes 7.
    ''' </summary>
    Public Property One_NR As Decimal?
        Get
            Return m_One_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_One_NR.HasValue Then
                m_One_NR = Value
                NotifyPropertyChanged("One_NR")
            ElseIf Not Value.HasValue And m_One_NR.HasValue Then
                m_One_NR = Value
                NotifyPropertyChanged("One_NR")
            ElseIf Value.HasValue AndAlso m_One_NR.HasValue AndAlso Not Value.Equals(m_One_NR) Then
                m_One_NR = Value
                NotifyPropertyChanged("One_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Multiplied by 2 in Total, so a count of 4 contributes 8.
    ''' </summary>
    Public Property Two_NR As Decimal?
        Get
            Return m_Two_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Two_NR.HasValue Then
                m_Two_NR = Value
                NotifyPropertyChanged("Two_NR")
            ElseIf Not Value.HasValue And m_Two_NR.HasValue Then
                m_Two_NR = Value
                NotifyPropertyChanged("Two_NR")
            ElseIf Value.HasValue AndAlso m_Two_NR.HasValue AndAlso Not Value.Equals(m_Two_NR) Then
                m_Two_NR = Value
                NotifyPropertyChanged("Two_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Multiplied by 5 in Total, so a count of 3 contributes 15.
    ''' </summary>
    Public Property Five_Nr As Decimal?
        Get
            Return m_Five_Nr
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Five_Nr.HasValue Then
                m_Five_Nr = Value
                NotifyPropertyChanged("Five_Nr")
            ElseIf Not Value.HasValue And m_Five_Nr.HasValue Then
                m_Five_Nr = Value
                NotifyPropertyChanged("Five_Nr")
            ElseIf Value.HasValue AndAlso m_Five_Nr.HasValue AndAlso Not Value.Equals(m_Five_Nr) Then
                m_Five_Nr = Value
                NotifyPropertyChanged("Five_Nr")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Multiplied by 10 in Total, so a count of 2 contributes 20.
    ''' </summary>
    Public Property Ten_Nr As Decimal?
        Get
            Return m_Ten_Nr
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Ten_Nr.HasValue Then
                m_Ten_Nr = Value
                NotifyPropertyChanged("Ten_Nr")
            ElseIf Not Value.HasValue And m_Ten_Nr.HasValue Then
                m_Ten_Nr = Value
                NotifyPropertyChanged("Ten_Nr")
            ElseIf Value.HasValue AndAlso m_Ten_Nr.HasValue AndAlso Not Value.Equals(m_Ten_Nr) Then
                m_Ten_Nr = Value
                NotifyPropertyChanged("Ten_Nr")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Multiplied by 20 in Total, so a count of 5 contributes 100.
    ''' </summary>
    Public Property Twenty_NR As Decimal?
        Get
            Return m_Twenty_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Twenty_NR.HasValue Then
                m_Twenty_NR = Value
                NotifyPropertyChanged("Twenty_NR")
            ElseIf Not Value.HasValue And m_Twenty_NR.HasValue Then
                m_Twenty_NR = Value
                NotifyPropertyChanged("Twenty_NR")
            ElseIf Value.HasValue AndAlso m_Twenty_NR.HasValue AndAlso Not Value.Equals(m_Twenty_NR) Then
                m_Twenty_NR = Value
                NotifyPropertyChanged("Twenty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Multiplied by 50 in Total, so a count of 2 contributes 100.
    ''' </summary>
    Public Property Fifty_NR As Decimal?
        Get
            Return m_Fifty_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Fifty_NR.HasValue Then
                m_Fifty_NR = Value
                NotifyPropertyChanged("Fifty_NR")
            ElseIf Not Value.HasValue And m_Fifty_NR.HasValue Then
                m_Fifty_NR = Value
                NotifyPropertyChanged("Fifty_NR")
            ElseIf Value.HasValue AndAlso m_Fifty_NR.HasValue AndAlso Not Value.Equals(m_Fifty_NR) Then
                m_Fifty_NR = Value
                NotifyPropertyChanged("Fifty_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Multiplied by 100 in Total, so a count of 1 contributes 100.
    ''' </summary>
    Public Property Hundred_NR As Decimal?
        Get
            Return m_Hundred_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Hundred_NR.HasValue Then
                m_Hundred_NR = Value
                NotifyPropertyChanged("Hundred_NR")
            ElseIf Not Value.HasValue And m_Hundred_NR.HasValue Then
                m_Hundred_NR = Value
                NotifyPropertyChanged("Hundred_NR")
            ElseIf Value.HasValue AndAlso m_Hundred_NR.HasValue AndAlso Not Value.Equals(m_Hundred_NR) Then
                m_Hundred_NR = Value
                NotifyPropertyChanged("Hundred_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Added to Total without a multiplier, so it acts as an amount rather than a count. A value of
    ''' 3.40 adds 3.40.
    ''' </summary>
    Public Property Loose_Coins_NR As Decimal?
        Get
            Return m_Loose_Coins_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Loose_Coins_NR.HasValue Then
                m_Loose_Coins_NR = Value
                NotifyPropertyChanged("Loose_Coins_NR")
            ElseIf Not Value.HasValue And m_Loose_Coins_NR.HasValue Then
                m_Loose_Coins_NR = Value
                NotifyPropertyChanged("Loose_Coins_NR")
            ElseIf Value.HasValue AndAlso m_Loose_Coins_NR.HasValue AndAlso Not Value.Equals(m_Loose_Coins_NR) Then
                m_Loose_Coins_NR = Value
                NotifyPropertyChanged("Loose_Coins_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Added to Total without a multiplier, the same way as Loose_Coins_NR.
    ''' </summary>
    Public Property Rolled_Coins_NR As Decimal?
        Get
            Return m_Rolled_Coins_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Rolled_Coins_NR.HasValue Then
                m_Rolled_Coins_NR = Value
                NotifyPropertyChanged("Rolled_Coins_NR")
            ElseIf Not Value.HasValue And m_Rolled_Coins_NR.HasValue Then
                m_Rolled_Coins_NR = Value
                NotifyPropertyChanged("Rolled_Coins_NR")
            ElseIf Value.HasValue AndAlso m_Rolled_Coins_NR.HasValue AndAlso Not Value.Equals(m_Rolled_Coins_NR) Then
                m_Rolled_Coins_NR = Value
                NotifyPropertyChanged("Rolled_Coins_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Added to Total without a multiplier. Nothing contributes 0 through Tbtotal.
    ''' </summary>
    Public Property Other_NR As Decimal?
        Get
            Return m_Other_NR
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_Other_NR.HasValue Then
                m_Other_NR = Value
                NotifyPropertyChanged("Other_NR")
            ElseIf Not Value.HasValue And m_Other_NR.HasValue Then
                m_Other_NR = Value
                NotifyPropertyChanged("Other_NR")
            ElseIf Value.HasValue AndAlso m_Other_NR.HasValue AndAlso Not Value.Equals(m_Other_NR) Then
                m_Other_NR = Value
                NotifyPropertyChanged("Other_NR")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string change rule as Creat_BY.
    ''' </summary>
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not Value.Equals(m_Name_TX) Then
                m_Name_TX = Value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string change rule as Creat_BY. This class applies no logic to the flag beyond storing
    ''' it and copying it to and from the dto.
    ''' </summary>
    Public Property Use_Default_Starting_Cash_YN As String
        Get
            Return m_Use_Default_Starting_Cash_YN
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) Then
                m_Use_Default_Starting_Cash_YN = Value
                NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) Then
                m_Use_Default_Starting_Cash_YN = Value
                NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Use_Default_Starting_Cash_YN) AndAlso Not Value.Equals(m_Use_Default_Starting_Cash_YN) Then
                m_Use_Default_Starting_Cash_YN = Value
                NotifyPropertyChanged("Use_Default_Starting_Cash_YN")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string change rule as Creat_BY.
    ''' </summary>
    Public Property Name As String
        Get
            Return m_Name
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name) Then
                m_Name = Value
                NotifyPropertyChanged("Name")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Name) Then
                m_Name = Value
                NotifyPropertyChanged("Name")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Name) AndAlso Not Value.Equals(m_Name) Then
                m_Name = Value
                NotifyPropertyChanged("Name")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-case change rule as UserId.
    ''' </summary>
    Public Property UserNum As Decimal?
        Get
            Return m_UserNum
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_UserNum.HasValue Then
                m_UserNum = Value
                NotifyPropertyChanged("UserNum")
            ElseIf Not Value.HasValue And m_UserNum.HasValue Then
                m_UserNum = Value
                NotifyPropertyChanged("UserNum")
            ElseIf Value.HasValue AndAlso m_UserNum.HasValue AndAlso Not Value.Equals(m_UserNum) Then
                m_UserNum = Value
                NotifyPropertyChanged("UserNum")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-case change rule as UserId.
    ''' </summary>
    Public Property POS_Security_GP As Decimal?
        Get
            Return m_POS_Security_GP
        End Get
        Set(ByVal Value As Decimal?)
            If Value.HasValue And Not m_POS_Security_GP.HasValue Then
                m_POS_Security_GP = Value
                NotifyPropertyChanged("POS_Security_GP")
            ElseIf Not Value.HasValue And m_POS_Security_GP.HasValue Then
                m_POS_Security_GP = Value
                NotifyPropertyChanged("POS_Security_GP")
            ElseIf Value.HasValue AndAlso m_POS_Security_GP.HasValue AndAlso Not Value.Equals(m_POS_Security_GP) Then
                m_POS_Security_GP = Value
                NotifyPropertyChanged("POS_Security_GP")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string change rule as Creat_BY.
    ''' </summary>
    Public Property UserName As String
        Get
            Return m_UserName
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_UserName) Then
                m_UserName = Value
                NotifyPropertyChanged("UserName")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_UserName) Then
                m_UserName = Value
                NotifyPropertyChanged("UserName")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_UserName) AndAlso Not Value.Equals(m_UserName) Then
                m_UserName = Value
                NotifyPropertyChanged("UserName")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same string change rule as Creat_BY.
    ''' </summary>
    Public Property Email_TX As String
        Get
            Return m_Email_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Email_TX) Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")
            ElseIf String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Email_TX) Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Email_TX) AndAlso Not Value.Equals(m_Email_TX) Then
                m_Email_TX = Value
                NotifyPropertyChanged("Email_TX")
            End If
        End Set
    End Property
    ''' <summary>
    ''' Same three-case change rule as UserId.
    ''' </summary>
    Public Property Store_ID As Decimal?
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
            ElseIf Value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Value.Equals(m_Store_ID) Then
                m_Store_ID = Value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' The Original* properties return the baseline captured by the most recent AcceptChanges, such
    ''' as the one LoadDataFromDto makes by default. Current edits show up in the plain properties
    ''' but not here.
    ''' </summary>
    Public ReadOnly Property OriginalUserId As Decimal?
        Get
            Return m_OrgUserId
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT As DateTime?
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalChange_Dt As DateTime?
        Get
            Return m_OrgChange_Dt
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalBill_Breakdown_ID As Decimal?
        Get
            Return m_OrgBill_Breakdown_ID
        End Get
    End Property
    Public ReadOnly Property OriginalOne_NR As Decimal?
        Get
            Return m_OrgOne_NR
        End Get
    End Property
    Public ReadOnly Property OriginalTwo_NR As Decimal?
        Get
            Return m_OrgTwo_NR
        End Get
    End Property
    Public ReadOnly Property OriginalFive_Nr As Decimal?
        Get
            Return m_OrgFive_Nr
        End Get
    End Property
    Public ReadOnly Property OriginalTen_Nr As Decimal?
        Get
            Return m_OrgTen_Nr
        End Get
    End Property
    Public ReadOnly Property OriginalTwenty_NR As Decimal?
        Get
            Return m_OrgTwenty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalFifty_NR As Decimal?
        Get
            Return m_OrgFifty_NR
        End Get
    End Property
    Public ReadOnly Property OriginalHundred_NR As Decimal?
        Get
            Return m_OrgHundred_NR
        End Get
    End Property
    Public ReadOnly Property OriginalLoose_Coins_NR As Decimal?
        Get
            Return m_OrgLoose_Coins_NR
        End Get
    End Property
    Public ReadOnly Property OriginalRolled_Coins_NR As Decimal?
        Get
            Return m_OrgRolled_Coins_NR
        End Get
    End Property
    Public ReadOnly Property OriginalOther_NR As Decimal?
        Get
            Return m_OrgOther_NR
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUse_Default_Starting_Cash_YN As String
        Get
            Return m_OrgUse_Default_Starting_Cash_YN
        End Get
    End Property
    Public ReadOnly Property OriginalName As String
        Get
            Return m_OrgName
        End Get
    End Property
    Public ReadOnly Property OriginalUserNum As Decimal?
        Get
            Return m_OrgUserNum
        End Get
    End Property
    Public ReadOnly Property OriginalPOS_Security_GP As Decimal?
        Get
            Return m_OrgPOS_Security_GP
        End Get
    End Property
    Public ReadOnly Property OriginalUserName As String
        Get
            Return m_OrgUserName
        End Get
    End Property
    Public ReadOnly Property OriginalEmail_TX As String
        Get
            Return m_OrgEmail_TX
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID As Decimal?
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    ''' <summary>
    ''' Returns UserId boxed as Object. When UserId is unset, this yields Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return UserId
        End Get
    End Property

#End Region 'Properties

#Region " DTO Load/Set Section "

    ''' <summary>
    ''' Convenience overload that always accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_UserStartingCash)
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' Copies every dto field in through the property setters, so the change rules above apply to
    ''' each one. The dto must not be Nothing, because its members are read without a check.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_UserStartingCash, ByVal Accept As Boolean)
        ' Brackets the assignments with EndDataLoad below, so the base class can tell loading
        ' apart from user edits while the setters fire.
        StartDataLoad()
        m_Dto = dto
        ' Goes through the property, so the loaded object keeps the dto's identity for the return
        ' trip through GetDto.
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' A field whose incoming value counts as equal to the current one under the setter rules
        ' is left as it was. For example, an incoming "" does not overwrite a current Nothing.
        UserId = dto.UserId
        Creat_BY = dto.Creat_BY
        Creat_DT = dto.Creat_DT
        Mod_BY = dto.Mod_BY
        Change_Dt = dto.Change_Dt
        Activ_YN = dto.Activ_YN
        Bill_Breakdown_ID = dto.Bill_Breakdown_ID
        One_NR = dto.One_NR
        Two_NR = dto.Two_NR
        Five_Nr = dto.Five_Nr
        Ten_Nr = dto.Ten_Nr
        Twenty_NR = dto.Twenty_NR
        Fifty_NR = dto.Fifty_NR
        Hundred_NR = dto.Hundred_NR
        Loose_Coins_NR = dto.Loose_Coins_NR
        Rolled_Coins_NR = dto.Rolled_Coins_NR
        Other_NR = dto.Other_NR
        Name_TX = dto.Name_TX
        Use_Default_Starting_Cash_YN = dto.Use_Default_Starting_Cash_YN
        Name = dto.Name
        UserNum = dto.UserNum
        POS_Security_GP = dto.POS_Security_GP
        UserName = dto.UserName
        Email_TX = dto.Email_TX
        Store_ID = dto.Store_ID
        ' Ends the load bracket before AcceptChanges, so the baseline is taken once all fields are
        ' in place.
        EndDataLoad()
        ' With Accept False the loaded values stay as pending changes relative to the previous Org
        ' baseline.
        If Accept Then AcceptChanges()
        ' Runs after the parent's own fields and baseline are set, so child loading sees a fully
        ' populated parent.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Builds a new dto on every call from the current values rather than the Org baseline.
    ''' </summary>
    Public Function GetDto() As PosCommon.dtoV_UserStartingCash
        ' Replaces any dto kept from LoadDataFromDto, so earlier dto references are not updated by
        ' later calls.
        m_Dto = New PosCommon.dtoV_UserStartingCash
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' Inserted takes precedence: an inserted object gets IsInserted set and HasChanges left
        ' unset, even if it was also edited. HasChanges is set only for changed objects that are
        ' not inserted.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        ' Reads through the public getters. The values are the current ones, including any
        ' uncommitted edit.
        m_Dto.UserId = UserId
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Change_Dt = Change_Dt
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Bill_Breakdown_ID = Bill_Breakdown_ID
        m_Dto.One_NR = One_NR
        m_Dto.Two_NR = Two_NR
        m_Dto.Five_Nr = Five_Nr
        m_Dto.Ten_Nr = Ten_Nr
        m_Dto.Twenty_NR = Twenty_NR
        m_Dto.Fifty_NR = Fifty_NR
        m_Dto.Hundred_NR = Hundred_NR
        m_Dto.Loose_Coins_NR = Loose_Coins_NR
        m_Dto.Rolled_Coins_NR = Rolled_Coins_NR
        m_Dto.Other_NR = Other_NR
        m_Dto.Name_TX = Name_TX
        m_Dto.Use_Default_Starting_Cash_YN = Use_Default_Starting_Cash_YN
        m_Dto.Name = Name
        m_Dto.UserNum = UserNum
        m_Dto.POS_Security_GP = POS_Security_GP
        m_Dto.UserName = UserName
        m_Dto.Email_TX = Email_TX
        m_Dto.Store_ID = Store_ID
        ' Called after every field is copied, so child dtos are attached to a complete parent dto.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Produces a detached copy holding the current values only. DtoGUID, IsDeleted, the Org and
    ''' Old copies, and ParentList are not carried over.
    ''' </summary>
    Public Function GetClone() As V_UserStartingCash
        ' Uses the parameterless constructor, so the copy goes through LoadNew like any other new
        ' object.
        Dim obj = New V_UserStartingCash()
        ' Assigned through the setters, so the copy raises a change notification for each field
        ' that goes from empty to set. String fields that are "" stay Nothing on the copy, because
        ' the setter treats them as equal.
        obj.UserId = UserId
        obj.Creat_BY = Creat_BY
        obj.Creat_DT = Creat_DT
        obj.Mod_BY = Mod_BY
        obj.Change_Dt = Change_Dt
        obj.Activ_YN = Activ_YN
        obj.Bill_Breakdown_ID = Bill_Breakdown_ID
        obj.One_NR = One_NR
        obj.Two_NR = Two_NR
        obj.Five_Nr = Five_Nr
        obj.Ten_Nr = Ten_Nr
        obj.Twenty_NR = Twenty_NR
        obj.Fifty_NR = Fifty_NR
        obj.Hundred_NR = Hundred_NR
        obj.Loose_Coins_NR = Loose_Coins_NR
        obj.Rolled_Coins_NR = Rolled_Coins_NR
        obj.Other_NR = Other_NR
        obj.Name_TX = Name_TX
        obj.Use_Default_Starting_Cash_YN = Use_Default_Starting_Cash_YN
        obj.Name = Name
        obj.UserNum = UserNum
        obj.POS_Security_GP = POS_Security_GP
        obj.UserName = UserName
        obj.Email_TX = Email_TX
        obj.Store_ID = Store_ID
        ' The copy's baseline is not set here. A caller who wants Original* values on it must call
        ' AcceptChanges on the copy.
        Return obj
    End Function

#End Region 'DTO Load/Set Section

End Class
