' Holds one row of a payments report as an editable business object, with each payment's sale,
' register, store, user, amount, dates and approval values. Every value has three copies: the
' current field, an "Old" copy that BeginEdit saves and CancelEdit restores, and an "Org" baseline
' that AcceptChanges sets and the Original* properties expose. Rows come in through
' LoadDataFromDto, which wraps the property writes in StartDataLoad/EndDataLoad and can accept the
' loaded values as the new baseline. Rows go out through GetDto, which builds a fresh DTO with
' insert or change flags. GetClone copies the current values into a separate object with its own
' GUID.
Imports PosCommon
Imports PosCommon.ApiParameters
Imports PosCommon.ApiResponses
Imports System.Data.SQLite



Partial Public Class V_PaymentsReport
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Identity that LoadDataFromDto reads from the DTO and GetDto writes back to it; GetClone
    ''' gives the copy a new one instead.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Most recent DTO, set either by LoadDataFromDto (the incoming one) or by GetDto (a newly
    ''' built one that replaces the previous reference).
    ''' </summary>
    Private m_Dto As dtoV_PaymentsReport
    ''' <summary>
    ''' Current values, read and written through the public properties below.
    ''' </summary>
    Private m_Pymt_ID As Nullable(Of Decimal), m_POS_Sale_NR As Nullable(Of Decimal), m_Reg_Num_NR As Nullable(Of Decimal), m_Sale_DT As Nullable(Of Date), m_Pymt_Name_TX As String, m_Ref_Sale_Pay_CD As String, m_Card_Name_TX As String, m_Amnt_NR As Nullable(Of Decimal), m_Store_ID As Nullable(Of Decimal), m_Store_Name_TX As String, m_Users_UserID As Nullable(Of Decimal), m_Name As String, m_Doc_Num_TX As String, m_Pay_DT As Nullable(Of Date), m_APROVCODE_TX As String
    ''' <summary>
    ''' Snapshot saved by the first BeginEdit of an edit session and copied back by CancelEdit;
    ''' nothing else reads it.
    ''' </summary>
    Private m_OldPymt_ID As Nullable(Of Decimal), m_OldPOS_Sale_NR As Nullable(Of Decimal), m_OldReg_Num_NR As Nullable(Of Decimal), m_OldSale_DT As Nullable(Of Date), m_OldPymt_Name_TX As String, m_OldRef_Sale_Pay_CD As String, m_OldCard_Name_TX As String, m_OldAmnt_NR As Nullable(Of Decimal), m_OldStore_ID As Nullable(Of Decimal), m_OldStore_Name_TX As String, m_OldUsers_UserID As Nullable(Of Decimal), m_OldName As String, m_OldDoc_Num_TX As String, m_OldPay_DT As Nullable(Of Date), m_OldAPROVCODE_TX As String
    ''' <summary>
    ''' Baseline copied from the current values by AcceptChanges and returned by the Original*
    ''' properties; all of it stays Nothing until the first AcceptChanges.
    ''' </summary>
    Private m_OrgPymt_ID As Nullable(Of Decimal), m_OrgPOS_Sale_NR As Nullable(Of Decimal), m_OrgReg_Num_NR As Nullable(Of Decimal), m_OrgSale_DT As Nullable(Of Date), m_OrgPymt_Name_TX As String, m_OrgRef_Sale_Pay_CD As String, m_OrgCard_Name_TX As String, m_OrgAmnt_NR As Nullable(Of Decimal), m_OrgStore_ID As Nullable(Of Decimal), m_OrgStore_Name_TX As String, m_OrgUsers_UserID As Nullable(Of Decimal), m_OrgName As String, m_OrgDoc_Num_TX As String, m_OrgPay_DT As Nullable(Of Date), m_OrgAPROVCODE_TX As String

    ''' <summary>
    ''' Friend so the owning collection can set it directly; CancelEdit uses it to drop a new row
    ''' from the list.
    ''' </summary>
    Friend m_ParentList As V_PaymentsReportCollection


    ''' <summary>
    ''' Default construction goes through the base LoadNew; the parameterised constructor below does
    ''' not call it.
    ''' </summary>
    Public Sub New()

        Call LoadNew()

    End Sub


    ''' <summary>
    ''' Assigns the fields directly, so the setters' change checks and NotifyPropertyChanged are
    ''' skipped, and LoadNew is not called. The Original* values stay Nothing until AcceptChanges
    ''' runs.
    ''' </summary>
    Public Sub New(ByVal nPymt_ID As Nullable(Of Decimal), ByVal nPOS_Sale_NR As Nullable(Of Decimal), ByVal nReg_Num_NR As Nullable(Of Decimal), ByVal nSale_DT As Nullable(Of Date), ByVal nPymt_Name_TX As String, ByVal nRef_Sale_Pay_CD As String, ByVal nCard_Name_TX As String, ByVal nAmnt_NR As Nullable(Of Decimal), ByVal nStore_ID As Nullable(Of Decimal), ByVal nStore_Name_TX As String, ByVal nUsers_UserID As Nullable(Of Decimal), ByVal nName As String, ByVal nDoc_Num_TX As String, ByVal nPay_DT As Nullable(Of Date), ByVal nAPROVCODE_TX As String)

        m_Pymt_ID = nPymt_ID
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Reg_Num_NR = nReg_Num_NR
        m_Sale_DT = nSale_DT
        m_Pymt_Name_TX = nPymt_Name_TX
        m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
        m_Card_Name_TX = nCard_Name_TX
        m_Amnt_NR = nAmnt_NR
        m_Store_ID = nStore_ID
        m_Store_Name_TX = nStore_Name_TX
        m_Users_UserID = nUsers_UserID
        m_Name = nName
        m_Doc_Num_TX = nDoc_Num_TX
        m_Pay_DT = nPay_DT
        m_APROVCODE_TX = nAPROVCODE_TX

    End Sub

    Public Property ParentList As V_PaymentsReportCollection
        Get
            ParentList = m_ParentList
        End Get
        Set(value As V_PaymentsReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies the current values into the baseline before the base class handles its own accept
    ''' step, so the Original* properties match the values just accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()

        m_OrgPymt_ID = m_Pymt_ID
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgSale_DT = m_Sale_DT
        m_OrgPymt_Name_TX = m_Pymt_Name_TX
        m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
        m_OrgCard_Name_TX = m_Card_Name_TX
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgStore_ID = m_Store_ID
        m_OrgStore_Name_TX = m_Store_Name_TX
        m_OrgUsers_UserID = m_Users_UserID
        m_OrgName = m_Name
        m_OrgDoc_Num_TX = m_Doc_Num_TX
        m_OrgPay_DT = m_Pay_DT
        m_OrgAPROVCODE_TX = m_APROVCODE_TX

        Call MyBase.AcceptChanges()

    End Sub


    ''' <summary>
    ''' A nested call does not overwrite the snapshot. Example: Amnt_NR is 5, BeginEdit, set it to
    ''' 7, BeginEdit again, then CancelEdit restores 5 and not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()


        ' The snapshot is taken only when no edit is in progress; m_Editing is inherited from the
        ' base class.
        If Not m_Editing Then
            m_OldPymt_ID = m_Pymt_ID
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldSale_DT = m_Sale_DT
            m_OldPymt_Name_TX = m_Pymt_Name_TX
            m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
            m_OldCard_Name_TX = m_Card_Name_TX
            m_OldAmnt_NR = m_Amnt_NR
            m_OldStore_ID = m_Store_ID
            m_OldStore_Name_TX = m_Store_Name_TX
            m_OldUsers_UserID = m_Users_UserID
            m_OldName = m_Name
            m_OldDoc_Num_TX = m_Doc_Num_TX
            m_OldPay_DT = m_Pay_DT
            m_OldAPROVCODE_TX = m_APROVCODE_TX
        End If

        m_Editing = True

    End Sub


    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot and ends the edit session.
    ''' </summary>
    Public Overrides Sub CancelEdit()

        ' Without an active edit the Old fields may be stale or Nothing, so the values are
        ' restored only when m_Editing is set.
        If m_Editing Then
            m_Pymt_ID = m_OldPymt_ID
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_Sale_DT = m_OldSale_DT
            m_Pymt_Name_TX = m_OldPymt_Name_TX
            m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
            m_Card_Name_TX = m_OldCard_Name_TX
            m_Amnt_NR = m_OldAmnt_NR
            m_Store_ID = m_OldStore_ID
            m_Store_Name_TX = m_OldStore_Name_TX
            m_Users_UserID = m_OldUsers_UserID
            m_Name = m_OldName
            m_Doc_Num_TX = m_OldDoc_Num_TX
            m_Pay_DT = m_OldPay_DT
            m_APROVCODE_TX = m_OldAPROVCODE_TX
        End If

        ' This check does not depend on m_Editing, so cancelling a new row that belongs to a
        ' collection removes it from that collection even when no BeginEdit was made.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Resetting the flag lets the next BeginEdit take a new snapshot.
        m_Editing = False


    End Sub

    ''' <summary>
    ''' Plain field access with no change notification, unlike the value properties.
    ''' </summary>
    Public Property DtoGUID As Guid
        Get
            DtoGUID = m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Pymt_ID As Nullable(Of Decimal)
        Get
            ' Returns Nothing for an empty field; otherwise the Decimal is converted and wrapped
            ' again, so the caller gets the same value.
            If m_Pymt_ID Is Nothing Then Return Nothing Else Return CType(m_Pymt_ID, Decimal)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            ' Assigns and notifies only on a real change: empty to value, value to empty, or one
            ' value to a different one. Example: the field holds 12 and Value is 12, so nothing is
            ' assigned and no notification is raised. Setting 12 over Nothing, or Nothing over 12,
            ' does notify.
            If Not Value Is Nothing And m_Pymt_ID Is Nothing Then
                m_Pymt_ID = Value
                Call NotifyPropertyChanged("Pymt_ID")
            ElseIf m_Pymt_ID IsNot Nothing And Value Is Nothing Then
                m_Pymt_ID = Value
                Call NotifyPropertyChanged("Pymt_ID")
            ElseIf Not Value Is Nothing Then
                If Not m_Pymt_ID Is Nothing Then
                    ' Nullable Equals compares the underlying Decimal by numeric value. Setting
                    ' 1.00 over a stored 1.0 therefore counts as no change and raises no
                    ' notification.
                    If Not Value.Equals(m_Pymt_ID) Then
                        m_Pymt_ID = Value
                        Call NotifyPropertyChanged("Pymt_ID")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the same change rules as Pymt_ID: notification only for a transition between Nothing
    ''' and a value, or for a different value.
    ''' </summary>
    Public Property POS_Sale_NR As Nullable(Of Decimal)
        Get
            If m_POS_Sale_NR Is Nothing Then Return Nothing Else Return CType(m_POS_Sale_NR, Decimal)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_POS_Sale_NR Is Nothing Then
                m_POS_Sale_NR = Value
                Call NotifyPropertyChanged("POS_Sale_NR")
            ElseIf m_POS_Sale_NR IsNot Nothing And Value Is Nothing Then
                m_POS_Sale_NR = Value
                Call NotifyPropertyChanged("POS_Sale_NR")
            ElseIf Not Value Is Nothing Then
                If Not m_POS_Sale_NR Is Nothing Then
                    If Not Value.Equals(m_POS_Sale_NR) Then
                        m_POS_Sale_NR = Value
                        Call NotifyPropertyChanged("POS_Sale_NR")
                    End If
                End If
            End If
        End Set
    End Property


    Public Property Reg_Num_NR As Nullable(Of Decimal)
        Get
            If m_Reg_Num_NR Is Nothing Then Return Nothing Else Return CType(m_Reg_Num_NR, Decimal)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Reg_Num_NR Is Nothing Then
                m_Reg_Num_NR = Value
                Call NotifyPropertyChanged("Reg_Num_NR")
            ElseIf m_Reg_Num_NR IsNot Nothing And Value Is Nothing Then
                m_Reg_Num_NR = Value
                Call NotifyPropertyChanged("Reg_Num_NR")
            ElseIf Not Value Is Nothing Then
                If Not m_Reg_Num_NR Is Nothing Then
                    If Not Value.Equals(m_Reg_Num_NR) Then
                        m_Reg_Num_NR = Value
                        Call NotifyPropertyChanged("Reg_Num_NR")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Date values follow the same pattern; the comparison below is on the DateTime value.
    ''' </summary>
    Public Property Sale_DT As Nullable(Of Date)
        Get
            If m_Sale_DT Is Nothing Then Return Nothing Else Return CType(m_Sale_DT, Date)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Not Value Is Nothing And m_Sale_DT Is Nothing Then
                m_Sale_DT = Value
                Call NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT IsNot Nothing And Value Is Nothing Then
                m_Sale_DT = Value
                Call NotifyPropertyChanged("Sale_DT")
            ElseIf Not Value Is Nothing Then
                If Not m_Sale_DT Is Nothing Then
                    ' DateTime.Equals compares ticks only. A value that differs from the stored
                    ' one only in its Kind counts as equal, and the stored Kind is kept.
                    If Not Value.Equals(m_Sale_DT) Then
                        m_Sale_DT = Value
                        Call NotifyPropertyChanged("Sale_DT")
                    End If
                End If
            End If
        End Set
    End Property


    Public Property Pymt_Name_TX As String
        Get
            Pymt_Name_TX = m_Pymt_Name_TX
        End Get
        Set(ByVal Value As String)
            ' Null and "" are treated as the same empty state. Example: the field is Nothing and
            ' Value is "", so neither empty-to-value nor value-to-empty applies and the field
            ' stays Nothing with no notification. "" stored and Nothing assigned likewise keeps
            ' "".
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Pymt_Name_TX) Then
                m_Pymt_Name_TX = Value
                Call NotifyPropertyChanged("Pymt_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Pymt_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Pymt_Name_TX = Value
                Call NotifyPropertyChanged("Pymt_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) Then
                If Not String.IsNullOrEmpty(m_Pymt_Name_TX) Then
                    ' String.Equals is ordinal and case-sensitive, so changing "Visa" to "VISA"
                    ' counts as a change and notifies.
                    If Not Value.Equals(m_Pymt_Name_TX) Then
                        m_Pymt_Name_TX = Value
                        Call NotifyPropertyChanged("Pymt_Name_TX")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Uses the same empty-equivalence and ordinal comparison as Pymt_Name_TX.
    ''' </summary>
    Public Property Ref_Sale_Pay_CD As String
        Get
            Ref_Sale_Pay_CD = m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = Value
                Call NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) And String.IsNullOrEmpty(Value) Then
                m_Ref_Sale_Pay_CD = Value
                Call NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(Value) Then
                If Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) Then
                    If Not Value.Equals(m_Ref_Sale_Pay_CD) Then
                        m_Ref_Sale_Pay_CD = Value
                        Call NotifyPropertyChanged("Ref_Sale_Pay_CD")
                    End If
                End If
            End If
        End Set
    End Property


    Public Property Card_Name_TX As String
        Get
            Card_Name_TX = m_Card_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Card_Name_TX) Then
                m_Card_Name_TX = Value
                Call NotifyPropertyChanged("Card_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Card_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Card_Name_TX = Value
                Call NotifyPropertyChanged("Card_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) Then
                If Not String.IsNullOrEmpty(m_Card_Name_TX) Then
                    If Not Value.Equals(m_Card_Name_TX) Then
                        m_Card_Name_TX = Value
                        Call NotifyPropertyChanged("Card_Name_TX")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the Pymt_ID rules, so an amount that differs only in scale, such as 10.5 and 10.50,
    ''' does not notify.
    ''' </summary>
    Public Property Amnt_NR As Nullable(Of Decimal)
        Get
            If m_Amnt_NR Is Nothing Then Return Nothing Else Return CType(m_Amnt_NR, Decimal)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Amnt_NR Is Nothing Then
                m_Amnt_NR = Value
                Call NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR IsNot Nothing And Value Is Nothing Then
                m_Amnt_NR = Value
                Call NotifyPropertyChanged("Amnt_NR")
            ElseIf Not Value Is Nothing Then
                If Not m_Amnt_NR Is Nothing Then
                    If Not Value.Equals(m_Amnt_NR) Then
                        m_Amnt_NR = Value
                        Call NotifyPropertyChanged("Amnt_NR")
                    End If
                End If
            End If
        End Set
    End Property


    Public Property Store_ID As Nullable(Of Decimal)
        Get
            If m_Store_ID Is Nothing Then Return Nothing Else Return CType(m_Store_ID, Decimal)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Store_ID Is Nothing Then
                m_Store_ID = Value
                Call NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID IsNot Nothing And Value Is Nothing Then
                m_Store_ID = Value
                Call NotifyPropertyChanged("Store_ID")
            ElseIf Not Value Is Nothing Then
                If Not m_Store_ID Is Nothing Then
                    If Not Value.Equals(m_Store_ID) Then
                        m_Store_ID = Value
                        Call NotifyPropertyChanged("Store_ID")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the string rules above: null and "" are the same, and the comparison is
    ''' case-sensitive.
    ''' </summary>
    Public Property Store_Name_TX As String
        Get
            Store_Name_TX = m_Store_Name_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Store_Name_TX) Then
                m_Store_Name_TX = Value
                Call NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) And String.IsNullOrEmpty(Value) Then
                m_Store_Name_TX = Value
                Call NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(Value) Then
                If Not String.IsNullOrEmpty(m_Store_Name_TX) Then
                    If Not Value.Equals(m_Store_Name_TX) Then
                        m_Store_Name_TX = Value
                        Call NotifyPropertyChanged("Store_Name_TX")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the Nullable(Of Decimal) change rules used by Pymt_ID.
    ''' </summary>
    Public Property Users_UserID As Nullable(Of Decimal)
        Get
            If m_Users_UserID Is Nothing Then Return Nothing Else Return CType(m_Users_UserID, Decimal)
        End Get
        Set(ByVal Value As Nullable(Of Decimal))
            If Not Value Is Nothing And m_Users_UserID Is Nothing Then
                m_Users_UserID = Value
                Call NotifyPropertyChanged("Users_UserID")
            ElseIf m_Users_UserID IsNot Nothing And Value Is Nothing Then
                m_Users_UserID = Value
                Call NotifyPropertyChanged("Users_UserID")
            ElseIf Not Value Is Nothing Then
                If Not m_Users_UserID Is Nothing Then
                    If Not Value.Equals(m_Users_UserID) Then
                        m_Users_UserID = Value
                        Call NotifyPropertyChanged("Users_UserID")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the same string change rules as the other text properties.
    ''' </summary>
    Public Property Name As String
        Get
            Name = m_Name
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Name) Then
                m_Name = Value
                Call NotifyPropertyChanged("Name")
            ElseIf Not String.IsNullOrEmpty(m_Name) And String.IsNullOrEmpty(Value) Then
                m_Name = Value
                Call NotifyPropertyChanged("Name")
            ElseIf Not String.IsNullOrEmpty(Value) Then
                If Not String.IsNullOrEmpty(m_Name) Then
                    If Not Value.Equals(m_Name) Then
                        m_Name = Value
                        Call NotifyPropertyChanged("Name")
                    End If
                End If
            End If
        End Set
    End Property


    Public Property Doc_Num_TX As String
        Get
            Doc_Num_TX = m_Doc_Num_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Doc_Num_TX) Then
                m_Doc_Num_TX = Value
                Call NotifyPropertyChanged("Doc_Num_TX")
            ElseIf Not String.IsNullOrEmpty(m_Doc_Num_TX) And String.IsNullOrEmpty(Value) Then
                m_Doc_Num_TX = Value
                Call NotifyPropertyChanged("Doc_Num_TX")
            ElseIf Not String.IsNullOrEmpty(Value) Then
                If Not String.IsNullOrEmpty(m_Doc_Num_TX) Then
                    If Not Value.Equals(m_Doc_Num_TX) Then
                        m_Doc_Num_TX = Value
                        Call NotifyPropertyChanged("Doc_Num_TX")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the Sale_DT rules, including a comparison by ticks only.
    ''' </summary>
    Public Property Pay_DT As Nullable(Of Date)
        Get
            If m_Pay_DT Is Nothing Then Return Nothing Else Return CType(m_Pay_DT, Date)
        End Get
        Set(ByVal Value As Nullable(Of Date))
            If Not Value Is Nothing And m_Pay_DT Is Nothing Then
                m_Pay_DT = Value
                Call NotifyPropertyChanged("Pay_DT")
            ElseIf m_Pay_DT IsNot Nothing And Value Is Nothing Then
                m_Pay_DT = Value
                Call NotifyPropertyChanged("Pay_DT")
            ElseIf Not Value Is Nothing Then
                If Not m_Pay_DT Is Nothing Then
                    If Not Value.Equals(m_Pay_DT) Then
                        m_Pay_DT = Value
                        Call NotifyPropertyChanged("Pay_DT")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' Follows the same string change rules as the other text properties.
    ''' </summary>
    Public Property APROVCODE_TX As String
        Get
            APROVCODE_TX = m_APROVCODE_TX
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_APROVCODE_TX) Then
                m_APROVCODE_TX = Value
                Call NotifyPropertyChanged("APROVCODE_TX")
            ElseIf Not String.IsNullOrEmpty(m_APROVCODE_TX) And String.IsNullOrEmpty(Value) Then
                m_APROVCODE_TX = Value
                Call NotifyPropertyChanged("APROVCODE_TX")
            ElseIf Not String.IsNullOrEmpty(Value) Then
                If Not String.IsNullOrEmpty(m_APROVCODE_TX) Then
                    If Not Value.Equals(m_APROVCODE_TX) Then
                        m_APROVCODE_TX = Value
                        Call NotifyPropertyChanged("APROVCODE_TX")
                    End If
                End If
            End If
        End Set
    End Property


    ''' <summary>
    ''' The Original* properties return the AcceptChanges baseline. BeginEdit and CancelEdit do not
    ''' change it, and it is Nothing for every field until the first accept.
    ''' </summary>
    Public ReadOnly Property OriginalPymt_ID As Nullable(Of Decimal)
        Get
            OriginalPymt_ID = m_OrgPymt_ID
        End Get
    End Property

    Public ReadOnly Property OriginalPOS_Sale_NR As Nullable(Of Decimal)
        Get
            OriginalPOS_Sale_NR = m_OrgPOS_Sale_NR
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR As Nullable(Of Decimal)
        Get
            OriginalReg_Num_NR = m_OrgReg_Num_NR
        End Get
    End Property

    Public ReadOnly Property OriginalSale_DT As Nullable(Of Date)
        Get
            OriginalSale_DT = m_OrgSale_DT
        End Get
    End Property

    Public ReadOnly Property OriginalPymt_Name_TX As String
        Get
            OriginalPymt_Name_TX = m_OrgPymt_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Sale_Pay_CD As String
        Get
            OriginalRef_Sale_Pay_CD = m_OrgRef_Sale_Pay_CD
        End Get
    End Property

    Public ReadOnly Property OriginalCard_Name_TX As String
        Get
            OriginalCard_Name_TX = m_OrgCard_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalAmnt_NR As Nullable(Of Decimal)
        Get
            OriginalAmnt_NR = m_OrgAmnt_NR
        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID As Nullable(Of Decimal)
        Get
            OriginalStore_ID = m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalStore_Name_TX As String
        Get
            OriginalStore_Name_TX = m_OrgStore_Name_TX
        End Get
    End Property

    Public ReadOnly Property OriginalUsers_UserID As Nullable(Of Decimal)
        Get
            OriginalUsers_UserID = m_OrgUsers_UserID
        End Get
    End Property

    Public ReadOnly Property OriginalName As String
        Get
            OriginalName = m_OrgName
        End Get
    End Property

    Public ReadOnly Property OriginalDoc_Num_TX As String
        Get
            OriginalDoc_Num_TX = m_OrgDoc_Num_TX
        End Get
    End Property

    Public ReadOnly Property OriginalPay_DT As Nullable(Of Date)
        Get
            OriginalPay_DT = m_OrgPay_DT
        End Get
    End Property

    Public ReadOnly Property OriginalAPROVCODE_TX As String
        Get
            OriginalAPROVCODE_TX = m_OrgAPROVCODE_TX
        End Get
    End Property


    ''' <summary>
    ''' Returns Nothing for every row, so this object gives the base class no key value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            PkId = Nothing
        End Get
    End Property

    ''' <summary>
    ''' Convenience overload that accepts the loaded values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_PaymentsReport)

        Call LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' Copies a DTO into this object through the property setters. It then optionally accepts the
    ''' values and finally calls LoadDataInChildDtos.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_PaymentsReport, ByVal Accept As Boolean)

        ' StartDataLoad and EndDataLoad surround every property write of the load, so the base
        ' class can tell these writes apart from user edits.
        Call MyBase.StartDataLoad()


        ' Keeps a reference to the incoming DTO; GetDto replaces it later with a new instance.
        m_Dto = dto
        Me.DtoGUID = dto.DtoGUID
        ' IsDeleted comes from the DTO here, but GetClone does not copy it.
        Me.IsDeleted = dto.IsDeleted
        ' Each value goes through its setter, so it is compared with what the object already
        ' holds. Example: the object holds "Cash" in Pymt_Name_TX and the DTO carries "", so the
        ' field becomes "". If the object holds Nothing and the DTO carries "", the field stays
        ' Nothing.
        Me.Pymt_ID = dto.Pymt_ID
        Me.POS_Sale_NR = dto.POS_Sale_NR
        Me.Reg_Num_NR = dto.Reg_Num_NR
        Me.Sale_DT = dto.Sale_DT
        Me.Pymt_Name_TX = dto.Pymt_Name_TX
        Me.Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
        Me.Card_Name_TX = dto.Card_Name_TX
        Me.Amnt_NR = dto.Amnt_NR
        Me.Store_ID = dto.Store_ID
        Me.Store_Name_TX = dto.Store_Name_TX
        Me.Users_UserID = dto.Users_UserID
        Me.Name = dto.Name
        Me.Doc_Num_TX = dto.Doc_Num_TX
        Me.Pay_DT = dto.Pay_DT
        Me.APROVCODE_TX = dto.APROVCODE_TX
        Call MyBase.EndDataLoad()

        ' With Accept False the baseline keeps its earlier values, so the Original* properties
        ' still show the state from before this load.
        If Accept Then
            Call AcceptChanges()
        End If

        ' Runs after the optional accept, so any child loading sees the final accepted state of
        ' this object.
        Call LoadDataInChildDtos()


    End Sub

    ''' <summary>
    ''' Builds a new DTO on every call, so earlier returned DTOs are not changed by later edits to
    ''' this object.
    ''' </summary>
    Public Function GetDto() As dtoV_PaymentsReport

        m_Dto = New dtoV_PaymentsReport
        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' IsInserted takes precedence. An inserted row gets only IsInserted, and HasChanges is set
        ' only for a row that is not inserted. Example: a new row edited twice still goes out with
        ' IsInserted True and HasChanges not set here.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Pymt_ID = Me.Pymt_ID
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.Pymt_Name_TX = Me.Pymt_Name_TX
        m_Dto.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
        m_Dto.Card_Name_TX = Me.Card_Name_TX
        m_Dto.Amnt_NR = Me.Amnt_NR
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Store_Name_TX = Me.Store_Name_TX
        m_Dto.Users_UserID = Me.Users_UserID
        m_Dto.Name = Me.Name
        m_Dto.Doc_Num_TX = Me.Doc_Num_TX
        m_Dto.Pay_DT = Me.Pay_DT
        m_Dto.APROVCODE_TX = Me.APROVCODE_TX

        ' Runs after the scalar fields are filled and before the return, so m_Dto is already
        ' complete when GetChildDtos is called.
        Call GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Copies the current values into a new object through its setters. IsDeleted, ParentList and
    ''' the Original* baseline are not copied, and the copy is not accepted.
    ''' </summary>
    Public Function GetClone() As V_PaymentsReport

        Dim nv_PaymentsReport As New V_PaymentsReport
        ' A new GUID keeps the copy from sharing an identity with the source when both are turned
        ' into DTOs.
        nv_PaymentsReport.DtoGUID = Guid.NewGuid
        nv_PaymentsReport.Pymt_ID = Me.Pymt_ID
        nv_PaymentsReport.POS_Sale_NR = Me.POS_Sale_NR
        nv_PaymentsReport.Reg_Num_NR = Me.Reg_Num_NR
        nv_PaymentsReport.Sale_DT = Me.Sale_DT
        nv_PaymentsReport.Pymt_Name_TX = Me.Pymt_Name_TX
        nv_PaymentsReport.Ref_Sale_Pay_CD = Me.Ref_Sale_Pay_CD
        nv_PaymentsReport.Card_Name_TX = Me.Card_Name_TX
        nv_PaymentsReport.Amnt_NR = Me.Amnt_NR
        nv_PaymentsReport.Store_ID = Me.Store_ID
        nv_PaymentsReport.Store_Name_TX = Me.Store_Name_TX
        nv_PaymentsReport.Users_UserID = Me.Users_UserID
        nv_PaymentsReport.Name = Me.Name
        nv_PaymentsReport.Doc_Num_TX = Me.Doc_Num_TX
        nv_PaymentsReport.Pay_DT = Me.Pay_DT
        nv_PaymentsReport.APROVCODE_TX = Me.APROVCODE_TX

        ' The copy starts from the default constructor, so the base LoadNew has run on it before
        ' these values were set.
        Return nv_PaymentsReport

    End Function
End Class
