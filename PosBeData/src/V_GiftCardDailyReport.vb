' Represents one row of a gift card daily report as an editable business object with seven fields,
' each kept in three copies: current values, an "Old" snapshot for undo and an "Org" copy from the
' last accept. Data comes in through LoadDataFromDto, which sets the properties between
' StartDataLoad and EndDataLoad and by default then calls AcceptChanges, so the Original
' properties match what was loaded. GetDto reverses the flow, packing current values and insert or
' change flags into a new dto. BeginEdit and CancelEdit give a single-level undo over the current
' values. Every setter stores a value and raises a change notification only when it really differs
' from the current one.
Imports System
Imports System.Data.Common
Imports System.Xml.XPath
Imports GalriVik
Imports PosCommon

Partial Public Class V_GiftCardDailyReport

    Inherits GalriVik.BaseBizDataObject

#Region " Member Variables "

    ''' <summary>
    ''' Identifies the dto this object was loaded from or will be sent as; GetClone gives each copy
    ''' a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Holds the last dto passed to LoadDataFromDto or built by GetDto; GetDto replaces it on every
    ''' call.
    ''' </summary>
    Private m_Dto As PosCommon.dtoV_GiftCardDailyReport
    Private m_Payment_Name_TX As String
    Private m_Amount_NR As Decimal?
    Private m_Pay_DT As DateTime?
    Private m_Ref_Sale_Pay_CD As String
    Private m_Store_ID As Decimal?
    Private m_Reg_Num_NR As Decimal?
    Private m_Users_UserID As Decimal?

    ''' <summary>
    ''' Snapshot filled by the first BeginEdit of an edit session and copied back by CancelEdit.
    ''' </summary>
    Private m_OldPayment_Name_TX As String
    Private m_OldAmount_NR As Decimal?
    Private m_OldPay_DT As DateTime?
    Private m_OldRef_Sale_Pay_CD As String
    Private m_OldStore_ID As Decimal?
    Private m_OldReg_Num_NR As Decimal?
    Private m_OldUsers_UserID As Decimal?

    ''' <summary>
    ''' Values as of the last AcceptChanges, exposed read-only through the Original properties; they
    ''' stay Nothing until the first accept.
    ''' </summary>
    Private m_OrgPayment_Name_TX As String
    Private m_OrgAmount_NR As Decimal?
    Private m_OrgPay_DT As DateTime?
    Private m_OrgRef_Sale_Pay_CD As String
    Private m_OrgStore_ID As Decimal?
    Private m_OrgReg_Num_NR As Decimal?
    Private m_OrgUsers_UserID As Decimal?

    ''' <summary>
    ''' Set by the owning collection or through ParentList; CancelEdit uses it to drop a cancelled
    ''' new row from that list.
    ''' </summary>
    Friend m_ParentList As V_GiftCardDailyReportCollection

#End Region

#Region " Constructors "

    Public Sub New()
        LoadNew()

    End Sub

    ''' <summary>
    ''' Assigns the fields directly, so no change notifications fire, LoadNew is not called and the
    ''' Original values stay Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(nPayment_Name_TX As String, nAmount_NR As Decimal?, nPay_DT As DateTime?, nRef_Sale_Pay_CD As String, nStore_ID As Decimal?, nReg_Num_NR As Decimal?, nUsers_UserID As Decimal?)
        m_Payment_Name_TX = nPayment_Name_TX
        m_Amount_NR = nAmount_NR
        m_Pay_DT = nPay_DT
        m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
        m_Store_ID = nStore_ID
        m_Reg_Num_NR = nReg_Num_NR
        m_Users_UserID = nUsers_UserID

    End Sub

    Public Property ParentList As V_GiftCardDailyReportCollection
        Get
            Return m_ParentList
        End Get
        Set(value As V_GiftCardDailyReportCollection)
            m_ParentList = value

        End Set
    End Property

    ''' <summary>
    ''' After this the Original properties read the same as the current ones, until the next
    ''' property change.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgPayment_Name_TX = m_Payment_Name_TX
        m_OrgAmount_NR = m_Amount_NR
        m_OrgPay_DT = m_Pay_DT
        m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
        m_OrgStore_ID = m_Store_ID
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgUsers_UserID = m_Users_UserID

        MyBase.AcceptChanges()
    End Sub

#End Region

    ''' <summary>
    ''' Only the first call of a session takes the snapshot, so nested BeginEdit calls keep the
    ''' earliest state; for example, BeginEdit, Amount_NR 5 to 7, BeginEdit again, then CancelEdit
    ''' gives back 5, not 7.
    ''' </summary>
    Public Overrides Sub BeginEdit()

        If Not m_Editing Then
            m_OldPayment_Name_TX = m_Payment_Name_TX
            m_OldAmount_NR = m_Amount_NR
            m_OldPay_DT = m_Pay_DT
            m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
            m_OldStore_ID = m_Store_ID
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldUsers_UserID = m_Users_UserID

        End If

        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only during an edit session; once m_Editing is cleared, a second
    ''' CancelEdit changes nothing.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Payment_Name_TX = m_OldPayment_Name_TX
            m_Amount_NR = m_OldAmount_NR
            m_Pay_DT = m_OldPay_DT
            m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
            m_Store_ID = m_OldStore_ID
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_Users_UserID = m_OldUsers_UserID

        End If

        ' A new object is removed from its parent list even when no edit session was open, so
        ' cancelling a freshly added row takes it out of the collection.
        If m_NewObject Then
            If m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)

            End If
        End If

        m_Editing = False
    End Sub

#Region " Public Properties "

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value

        End Set
    End Property

    Public Property Payment_Name_TX() As String

        Get
            Payment_Name_TX = m_Payment_Name_TX

        End Get

        Set(value As String)
            ' Null and empty count as the same value: with the field Nothing, setting "" matches
            ' no branch, so the field stays Nothing and no notification fires.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Payment_Name_TX) Then      'See if changing from one value to another.  This is only done for string variables.
                m_Payment_Name_TX = value

                NotifyPropertyChanged("Payment_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Payment_Name_TX) And String.IsNullOrEmpty(value) Then      'See if changing from one value to another.  This is only done for string variables.
                m_Payment_Name_TX = value

                NotifyPropertyChanged("Payment_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Payment_Name_TX) AndAlso Not value.Equals(m_Payment_Name_TX) Then
                m_Payment_Name_TX = value

                NotifyPropertyChanged("Payment_Name_TX")
            End If

        End Set

    End Property

    Public Property Amount_NR() As Decimal?

        Get

            ' Both branches return the stored value unchanged, so Nothing comes back as Nothing.
            If Not m_Amount_NR.HasValue Then
                Amount_NR = Nothing
            Else
                Amount_NR = m_Amount_NR
            End If

        End Get

        Set(value As Decimal?)
            ' Three cases store and notify: Nothing to a value, a value to Nothing, or one value
            ' to a different value; two Nothings or two equal values do neither. Decimal equality
            ' ignores scale, so setting 10.00 over a stored 10.0 keeps 10.0.
            If (value.HasValue And m_Amount_NR.HasValue = False) Then            'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Amount_NR = value

                NotifyPropertyChanged("Amount_NR")
            ElseIf (m_Amount_NR.HasValue And value.HasValue = False) Then      'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Amount_NR = value

                NotifyPropertyChanged("Amount_NR")
            ElseIf value.HasValue AndAlso m_Amount_NR.HasValue AndAlso Not value.Equals(m_Amount_NR) Then
                m_Amount_NR = value

                NotifyPropertyChanged("Amount_NR")
            End If

        End Set
    End Property

    Public Property Pay_DT() As DateTime?

        Get

            If Not m_Pay_DT.HasValue Then
                Pay_DT = Nothing
            Else
                Pay_DT = m_Pay_DT
            End If

        End Get

        Set(value As DateTime?)
            ' Same rule as Amount_NR; DateTime equality compares only ticks, so a value that
            ' differs only in its Kind is not stored.
            If (value.HasValue And m_Pay_DT.HasValue = False) Then            'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Pay_DT = value

                NotifyPropertyChanged("Pay_DT")
            ElseIf (m_Pay_DT.HasValue And value.HasValue = False) Then      'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Pay_DT = value

                NotifyPropertyChanged("Pay_DT")
            ElseIf value.HasValue AndAlso m_Pay_DT.HasValue AndAlso Not value.Equals(m_Pay_DT) Then
                m_Pay_DT = value

                NotifyPropertyChanged("Pay_DT")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same null-equals-empty and case-sensitive rules as Payment_Name_TX.
    ''' </summary>
    Public Property Ref_Sale_Pay_CD() As String

        Get
            Ref_Sale_Pay_CD = m_Ref_Sale_Pay_CD

        End Get

        Set(value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) Then      'See if changing from one value to another.  This is only done for string variables.
                m_Ref_Sale_Pay_CD = value

                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) And String.IsNullOrEmpty(value) Then      'See if changing from one value to another.  This is only done for string variables.
                m_Ref_Sale_Pay_CD = value

                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD) AndAlso Not value.Equals(m_Ref_Sale_Pay_CD) Then
                m_Ref_Sale_Pay_CD = value

                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            End If

        End Set

    End Property

    ''' <summary>
    ''' Same three-case change check as Amount_NR, so setting an equal ID raises no notification.
    ''' </summary>
    Public Property Store_ID() As Decimal?

        Get

            If Not m_Store_ID.HasValue Then
                Store_ID = Nothing
            Else
                Store_ID = m_Store_ID
            End If

        End Get

        Set(value As Decimal?)
            If (value.HasValue And m_Store_ID.HasValue = False) Then            'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Store_ID = value

                NotifyPropertyChanged("Store_ID")
            ElseIf (m_Store_ID.HasValue And value.HasValue = False) Then      'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Store_ID = value

                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value

                NotifyPropertyChanged("Store_ID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same three-case change check as Amount_NR.
    ''' </summary>
    Public Property Reg_Num_NR() As Decimal?

        Get

            If Not m_Reg_Num_NR.HasValue Then
                Reg_Num_NR = Nothing
            Else
                Reg_Num_NR = m_Reg_Num_NR
            End If

        End Get

        Set(value As Decimal?)
            If (value.HasValue And m_Reg_Num_NR.HasValue = False) Then            'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Reg_Num_NR = value

                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf (m_Reg_Num_NR.HasValue And value.HasValue = False) Then      'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Reg_Num_NR = value

                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not value.Equals(m_Reg_Num_NR) Then
                m_Reg_Num_NR = value

                NotifyPropertyChanged("Reg_Num_NR")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Same three-case change check as Amount_NR.
    ''' </summary>
    Public Property Users_UserID() As Decimal?

        Get

            If Not m_Users_UserID.HasValue Then
                Users_UserID = Nothing
            Else
                Users_UserID = m_Users_UserID
            End If

        End Get

        Set(value As Decimal?)
            If (value.HasValue And m_Users_UserID.HasValue = False) Then            'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Users_UserID = value

                NotifyPropertyChanged("Users_UserID")
            ElseIf (m_Users_UserID.HasValue And value.HasValue = False) Then      'See if changing from something to nothing or vice versa.  This is only done for nullable variables.
                m_Users_UserID = value

                NotifyPropertyChanged("Users_UserID")
            ElseIf value.HasValue AndAlso m_Users_UserID.HasValue AndAlso Not value.Equals(m_Users_UserID) Then
                m_Users_UserID = value

                NotifyPropertyChanged("Users_UserID")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Returns the value as of the last AcceptChanges, not the pre-edit snapshot that CancelEdit
    ''' uses.
    ''' </summary>
    Public ReadOnly Property OriginalPayment_Name_TX() As String
        Get
            Return m_OrgPayment_Name_TX

        End Get
    End Property

    Public ReadOnly Property OriginalAmount_NR() As Decimal?
        Get
            Return m_OrgAmount_NR

        End Get
    End Property

    Public ReadOnly Property OriginalPay_DT() As DateTime?
        Get
            Return m_OrgPay_DT

        End Get
    End Property

    Public ReadOnly Property OriginalRef_Sale_Pay_CD() As String
        Get
            Return m_OrgRef_Sale_Pay_CD

        End Get
    End Property

    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID

        End Get
    End Property

    Public ReadOnly Property OriginalReg_Num_NR() As Decimal?
        Get
            Return m_OrgReg_Num_NR

        End Get
    End Property

    Public ReadOnly Property OriginalUsers_UserID() As Decimal?
        Get
            Return m_OrgUsers_UserID

        End Get
    End Property

    ''' <summary>
    ''' The payment name serves as the key, so rows with the same payment name report the same PkId,
    ''' and a row with none reports Nothing.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Payment_Name_TX
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Always accepts, so after loading, the Original values equal the loaded ones.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_GiftCardDailyReport)
        LoadDataFromDto(dto, True)

    End Sub

    ''' <summary>
    ''' Because values go through the property setters, a dto field equal to the current value is
    ''' neither stored nor announced, and a Nothing or "" string over an empty string field leaves
    ''' the field as it was.
    ''' </summary>
    Public Sub LoadDataFromDto(dto As dtoV_GiftCardDailyReport, Accept As Boolean)
        StartDataLoad()

        m_Dto = dto

        DtoGUID = dto.DtoGUID

        ' IsDeleted is taken from the dto before any field is set.
        IsDeleted = dto.IsDeleted

        Payment_Name_TX = dto.Payment_Name_TX

        Amount_NR = dto.Amount_NR

        Pay_DT = dto.Pay_DT

        Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD

        Store_ID = dto.Store_ID

        Reg_Num_NR = dto.Reg_Num_NR

        Users_UserID = dto.Users_UserID

        EndDataLoad()

        ' Accepting after EndDataLoad makes the Original values match the dto; with Accept False
        ' they keep their earlier values, so they can differ from the loaded data.
        If Accept Then AcceptChanges()

        ' Child dtos are loaded last, after the accept step.
        LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto on every call rather than updating the loaded one, so a dto returned
    ''' earlier is not changed by later calls.
    ''' </summary>
    Public Function GetDto() As dtoV_GiftCardDailyReport
        m_Dto = New dtoV_GiftCardDailyReport
        m_Dto.DtoGUID = DtoGUID

        m_Dto.IsDeleted = IsDeleted

        ' IsInserted takes priority: an inserted row is flagged only as inserted, never also with
        ' HasChanges by this method.
        If IsInserted Then
            m_Dto.IsInserted = True

        ElseIf HasChanges Then
            m_Dto.HasChanges = True

        End If

        m_Dto.Payment_Name_TX = Payment_Name_TX

        m_Dto.Amount_NR = Amount_NR

        m_Dto.Pay_DT = Pay_DT

        m_Dto.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD

        m_Dto.Store_ID = Store_ID

        m_Dto.Reg_Num_NR = Reg_Num_NR

        m_Dto.Users_UserID = Users_UserID

        ' Child dtos are gathered only after all of this row's fields are in m_Dto.
        GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' The copy is built with the parameterless constructor and the property setters; IsDeleted,
    ''' ParentList and the Original values are not copied, so the clone has its own change state.
    ''' </summary>
    Public Function GetClone() As V_GiftCardDailyReport

        Dim bizObj As New V_GiftCardDailyReport

        With bizObj

            ' A new GUID keeps the clone from being matched to the source object's dto.
            .DtoGUID = Guid.NewGuid()
            .Payment_Name_TX = Payment_Name_TX
            .Amount_NR = Amount_NR
            .Pay_DT = Pay_DT
            .Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
            .Store_ID = Store_ID
            .Reg_Num_NR = Reg_Num_NR
            .Users_UserID = Users_UserID

        End With

        Return bizObj

    End Function

End Class
