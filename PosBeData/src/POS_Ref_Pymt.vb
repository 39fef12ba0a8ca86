' Wraps one POS_Ref_Pymt record as an editable business object on GalriVik.BaseBizDataObject with
' twelve values: string codes and names, several _YN strings, creation and modification date and
' user fields, and a nullable accounting item id. Each value exists three times: the current value
' behind its property, an edit snapshot that BeginEdit takes and CancelEdit restores, and an
' accepted baseline that AcceptChanges writes and the Original properties expose. LoadDataFromDto
' feeds a dtoPOS_Ref_Pymt through the change-detecting setters between StartDataLoad and
' EndDataLoad and by default accepts the result. GetDto builds a fresh dto with insert or change
' flags. Ref_Sale_Pay_CD is the key, and GetClone copies the record under a new DtoGUID.
Imports GalriVik
Imports PosCommon

Public Class POS_Ref_Pymt
    Inherits GalriVik.BaseBizDataObject


#Region "Private Variables"

    ''' <summary>
    ''' Copied from the dto on load and written onto each dto GetDto builds. GetClone gives the copy
    ''' a fresh Guid instead of this one.
    ''' </summary>
    Private m_DtoGUID As Guid

    ''' <summary>
    ''' Replaced by LoadDataFromDto with the incoming dto and by GetDto with the one it builds, so
    ''' it holds whichever ran last.
    ''' </summary>
    Private m_Dto As PosCommon.dtoPOS_Ref_Pymt
    ''' <summary>
    ''' Current values. The two dates are Nullable(Of Date), so an absent date is Nothing rather
    ''' than a default Date.
    ''' </summary>
    Private m_Ref_Sale_Pay_CD As String
    Private m_Name_TX As String
    Private m_Reg_Bal_Card_Pymt_YN As String
    Private m_Creat_DT As Nullable(Of Date)
    Private m_Creat_BY As String
    Private m_Mod_DT As Nullable(Of Date)
    Private m_Mod_BY As String
    Private m_Activ_YN As String
    Private m_Accounting_Item_ID As Nullable(Of Decimal)
    Private m_Created_By_Accounting_YN As String
    Private m_Invoice_Supported_YN As String
    Private m_Custom_Payment_YN As String

    ''' <summary>
    ''' Edit snapshot, filled by BeginEdit only when no edit is open and copied back by CancelEdit.
    ''' </summary>
    Private m_OldRef_Sale_Pay_CD As String
    Private m_OldName_TX As String
    Private m_OldReg_Bal_Card_Pymt_YN As String
    Private m_OldCreat_DT As Nullable(Of Date)
    Private m_OldCreat_BY As String
    Private m_OldMod_DT As Nullable(Of Date)
    Private m_OldMod_BY As String
    Private m_OldActiv_YN As String
    Private m_OldAccounting_Item_ID As Nullable(Of Decimal)
    Private m_OldCreated_By_Accounting_YN As String
    Private m_OldInvoice_Supported_YN As String
    Private m_OldCustom_Payment_YN As String
    ''' <summary>
    ''' Accepted baseline. Only AcceptChanges writes these fields, and the Original properties
    ''' return them unchanged.
    ''' </summary>
    Private m_OrgRef_Sale_Pay_CD As String
    Private m_OrgName_TX As String
    Private m_OrgReg_Bal_Card_Pymt_YN As String
    Private m_OrgCreat_DT As Nullable(Of Date)
    Private m_OrgCreat_BY As String
    Private m_OrgMod_DT As Nullable(Of Date)
    Private m_OrgMod_BY As String
    Private m_OrgActiv_YN As String
    Private m_OrgAccounting_Item_ID As Nullable(Of Decimal)
    Private m_OrgCreated_By_Accounting_YN As String
    Private m_OrgInvoice_Supported_YN As String
    Private m_OrgCustom_Payment_YN As String

#End Region

#Region "Constructors"


    ''' <summary>
    ''' Goes through the base LoadNew path, unlike the value constructor below.
    ''' </summary>
    Public Sub New()

        Call MyBase.New()
        Call LoadNew()

    End Sub

    ''' <summary>
    ''' Writes all twelve backing fields directly, so no notifications fire and LoadNew is skipped.
    ''' The baseline stays Nothing until AcceptChanges, so every Original property returns Nothing
    ''' until then.
    ''' </summary>
    Public Sub New(ByVal nRef_Sale_Pay_CD As String, ByVal nName_TX As String, ByVal nReg_Bal_Card_Pymt_YN As String, ByVal nCreat_DT As Nullable(Of Date), ByVal nCreat_BY As String, ByVal nMod_DT As Nullable(Of Date), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nAccounting_Item_ID As Nullable(Of Decimal), ByVal nCreated_By_Accounting_YN As String, ByVal nInvoice_Supported_YN As String, ByVal nCustom_Payment_YN As String)

        Call MyBase.New()
        m_Ref_Sale_Pay_CD = nRef_Sale_Pay_CD
        m_Name_TX = nName_TX
        m_Reg_Bal_Card_Pymt_YN = nReg_Bal_Card_Pymt_YN
        m_Creat_DT = nCreat_DT
        m_Creat_BY = nCreat_BY
        m_Mod_DT = nMod_DT
        m_Mod_BY = nMod_BY
        m_Activ_YN = nActiv_YN
        m_Accounting_Item_ID = nAccounting_Item_ID
        m_Created_By_Accounting_YN = nCreated_By_Accounting_YN
        m_Invoice_Supported_YN = nInvoice_Supported_YN
        m_Custom_Payment_YN = nCustom_Payment_YN

    End Sub

#End Region

#Region "Public Properties"

    ''' <summary>
    ''' Friend, so code in the same assembly can set it directly. CancelEdit removes this item
    ''' through it when the item is new.
    ''' </summary>
    Friend m_ParentList As POS_Ref_PymtCollection
    Public Property ParentList As POS_Ref_PymtCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As POS_Ref_PymtCollection)
            m_ParentList = value
        End Set
    End Property


    ''' <summary>
    ''' All twelve current values go into the baseline before the base accept runs. After this call
    ''' every Original property matches its current property.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
        m_OrgName_TX = m_Name_TX
        m_OrgReg_Bal_Card_Pymt_YN = m_Reg_Bal_Card_Pymt_YN
        m_OrgCreat_DT = m_Creat_DT
        m_OrgCreat_BY = m_Creat_BY
        m_OrgMod_DT = m_Mod_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgActiv_YN = m_Activ_YN
        m_OrgAccounting_Item_ID = m_Accounting_Item_ID
        m_OrgCreated_By_Accounting_YN = m_Created_By_Accounting_YN
        m_OrgInvoice_Supported_YN = m_Invoice_Supported_YN
        m_OrgCustom_Payment_YN = m_Custom_Payment_YN
        Call MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is open. A second BeginEdit keeps the first
        ' snapshot, so one CancelEdit returns to the state before the whole session.
        If Not m_Editing Then
            m_OldRef_Sale_Pay_CD = m_Ref_Sale_Pay_CD
            m_OldName_TX = m_Name_TX
            m_OldReg_Bal_Card_Pymt_YN = m_Reg_Bal_Card_Pymt_YN
            m_OldCreat_DT = m_Creat_DT
            m_OldCreat_BY = m_Creat_BY
            m_OldMod_DT = m_Mod_DT
            m_OldMod_BY = m_Mod_BY
            m_OldActiv_YN = m_Activ_YN
            m_OldAccounting_Item_ID = m_Accounting_Item_ID
            m_OldCreated_By_Accounting_YN = m_Created_By_Accounting_YN
            m_OldInvoice_Supported_YN = m_Invoice_Supported_YN
            m_OldCustom_Payment_YN = m_Custom_Payment_YN
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Writes the backing fields rather than the properties, so restoring a value here raises
        ' no NotifyPropertyChanged.
        If m_Editing Then
            m_Ref_Sale_Pay_CD = m_OldRef_Sale_Pay_CD
            m_Name_TX = m_OldName_TX
            m_Reg_Bal_Card_Pymt_YN = m_OldReg_Bal_Card_Pymt_YN
            m_Creat_DT = m_OldCreat_DT
            m_Creat_BY = m_OldCreat_BY
            m_Mod_DT = m_OldMod_DT
            m_Mod_BY = m_OldMod_BY
            m_Activ_YN = m_OldActiv_YN
            m_Accounting_Item_ID = m_OldAccounting_Item_ID
            m_Created_By_Accounting_YN = m_OldCreated_By_Accounting_YN
            m_Invoice_Supported_YN = m_OldInvoice_Supported_YN
            m_Custom_Payment_YN = m_OldCustom_Payment_YN
        End If


        ' Outside the editing check: a new object leaves its parent list on CancelEdit whether or
        ' not BeginEdit ran first, and stays put when ParentList is Nothing.
        If m_NewObject Then
            If Not m_ParentList Is Nothing Then m_ParentList.Remove(Me)
        End If

        m_Editing = False

    End Sub

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    ''' <summary>
    ''' This value is also PkId, so assigning it changes the key. This setter raises only the
    ''' Ref_Sale_Pay_CD notification.
    ''' </summary>
    Public Property Ref_Sale_Pay_CD() As String
        Get
            Return m_Ref_Sale_Pay_CD
        End Get
        Set(ByVal value As String)

            ' Three branches: non-empty over empty, empty over non-empty, and non-empty over a
            ' different non-empty value. Null and empty fall together, so "" over Nothing matches
            ' none of them and the field keeps Nothing.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) And (String.IsNullOrEmpty(value)) Then
                m_Ref_Sale_Pay_CD = value
                NotifyPropertyChanged("Ref_Sale_Pay_CD")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Ref_Sale_Pay_CD)) Then
                If Not value.Equals(m_Ref_Sale_Pay_CD) Then
                    m_Ref_Sale_Pay_CD = value
                    NotifyPropertyChanged("Ref_Sale_Pay_CD")
                End If
            End If
        End Set
    End Property

    Public Property Name_TX() As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)

            ' Clearing stores whatever empty form arrives. Setting "" over "abc" stores "" and
            ' notifies, but a later Nothing over that "" matches no branch, so the field stays ""
            ' rather than Nothing.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Name_TX)) Then
                If Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property

    Public Property Reg_Bal_Card_Pymt_YN() As String
        Get
            Return m_Reg_Bal_Card_Pymt_YN
        End Get
        Set(ByVal value As String)

            ' VB And evaluates both sides, so both IsNullOrEmpty checks run in every branch test.
            ' Only the String.Equals call in the third branch needs value to be non-empty, which
            ' that branch's test guarantees.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Reg_Bal_Card_Pymt_YN)) Then
                m_Reg_Bal_Card_Pymt_YN = value
                NotifyPropertyChanged("Reg_Bal_Card_Pymt_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Reg_Bal_Card_Pymt_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Reg_Bal_Card_Pymt_YN = value
                NotifyPropertyChanged("Reg_Bal_Card_Pymt_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Reg_Bal_Card_Pymt_YN)) Then
                If Not value.Equals(m_Reg_Bal_Card_Pymt_YN) Then
                    m_Reg_Bal_Card_Pymt_YN = value
                    NotifyPropertyChanged("Reg_Bal_Card_Pymt_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Hands back the stored date, or Nothing when none is set.
    ''' </summary>
    Public Property Creat_DT() As Nullable(Of Date)
        Get
            If Not m_Creat_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Creat_DT.Value, Date)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))

            ' For two dates, Equals compares ticks only, so dates with the same ticks but a
            ' different Kind count as equal: nothing is stored and no notification is raised.
            If (value.HasValue) And (Not m_Creat_DT.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (m_Creat_DT.HasValue) And (Not value.HasValue) Then
                m_Creat_DT = value
                NotifyPropertyChanged("Creat_DT")
            ElseIf (value.HasValue) And (m_Creat_DT.HasValue) Then
                If Not value.Equals(m_Creat_DT) Then
                    m_Creat_DT = value
                    NotifyPropertyChanged("Creat_DT")
                End If
            End If
        End Set
    End Property

    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(ByVal value As String)

            ' Equals here is ordinal and case-sensitive, so a value differing from the stored user
            ' only in letter case is stored and notified.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And (String.IsNullOrEmpty(value)) Then
                m_Creat_BY = value
                NotifyPropertyChanged("Creat_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Creat_BY)) Then
                If Not value.Equals(m_Creat_BY) Then
                    m_Creat_BY = value
                    NotifyPropertyChanged("Creat_BY")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Only an explicit assignment changes Mod_DT. Nothing in this class updates it or Mod_BY when
    ''' other properties change.
    ''' </summary>
    Public Property Mod_DT() As Nullable(Of Date)
        Get
            If Not m_Mod_DT.HasValue Then
                Return Nothing
            Else
                Return CType(m_Mod_DT.Value, Date)
            End If
        End Get
        Set(ByVal value As Nullable(Of Date))

            ' Setting Nothing when the field is already Nothing matches no branch and raises
            ' nothing. A real date replacing Nothing is always stored and notified.
            If (value.HasValue) And (Not m_Mod_DT.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (m_Mod_DT.HasValue) And (Not value.HasValue) Then
                m_Mod_DT = value
                NotifyPropertyChanged("Mod_DT")
            ElseIf (value.HasValue) And (m_Mod_DT.HasValue) Then
                If Not value.Equals(m_Mod_DT) Then
                    m_Mod_DT = value
                    NotifyPropertyChanged("Mod_DT")
                End If
            End If
        End Set
    End Property

    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(ByVal value As String)

            ' Same empty handling as the other strings: "" and Nothing are interchangeable as old
            ' or new values, and a switch between them is neither stored nor notified.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And (String.IsNullOrEmpty(value)) Then
                m_Mod_BY = value
                NotifyPropertyChanged("Mod_BY")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Mod_BY)) Then
                If Not value.Equals(m_Mod_BY) Then
                    m_Mod_BY = value
                    NotifyPropertyChanged("Mod_BY")
                End If
            End If
        End Set
    End Property

    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(ByVal value As String)

            ' Any non-empty string is accepted and stored as given. Replacing "Y" with "y" counts
            ' as a change because the comparison is case-sensitive.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Activ_YN)) Then
                If Not value.Equals(m_Activ_YN) Then
                    m_Activ_YN = value
                    NotifyPropertyChanged("Activ_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns the stored value, or Nothing when the field is empty.
    ''' </summary>
    Public Property Accounting_Item_ID() As Nullable(Of Decimal)
        Get
            If Not m_Accounting_Item_ID.HasValue Then
                Return Nothing
            Else
                Return CType(m_Accounting_Item_ID.Value, Decimal)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))

            ' Decimal comparison is numeric, so setting 5.0 over a stored 5 raises nothing and the
            ' stored 5 is kept.
            If (value.HasValue) And (Not m_Accounting_Item_ID.HasValue) Then
                m_Accounting_Item_ID = value
                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf (m_Accounting_Item_ID.HasValue) And (Not value.HasValue) Then
                m_Accounting_Item_ID = value
                NotifyPropertyChanged("Accounting_Item_ID")
            ElseIf (value.HasValue) And (m_Accounting_Item_ID.HasValue) Then
                If Not value.Equals(m_Accounting_Item_ID) Then
                    m_Accounting_Item_ID = value
                    NotifyPropertyChanged("Accounting_Item_ID")
                End If
            End If
        End Set
    End Property

    Public Property Created_By_Accounting_YN() As String
        Get
            Return m_Created_By_Accounting_YN
        End Get
        Set(ByVal value As String)

            ' Follows the string pattern. No value is checked against any allowed set, so anything
            ' non-empty is stored.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Created_By_Accounting_YN)) Then
                m_Created_By_Accounting_YN = value
                NotifyPropertyChanged("Created_By_Accounting_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Created_By_Accounting_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Created_By_Accounting_YN = value
                NotifyPropertyChanged("Created_By_Accounting_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Created_By_Accounting_YN)) Then
                If Not value.Equals(m_Created_By_Accounting_YN) Then
                    m_Created_By_Accounting_YN = value
                    NotifyPropertyChanged("Created_By_Accounting_YN")
                End If
            End If
        End Set
    End Property

    Public Property Invoice_Supported_YN() As String
        Get
            Return m_Invoice_Supported_YN
        End Get
        Set(ByVal value As String)

            ' A change is raised only when the stored and new values differ by String.Equals or
            ' one of them is null or empty while the other is not.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Invoice_Supported_YN)) Then
                m_Invoice_Supported_YN = value
                NotifyPropertyChanged("Invoice_Supported_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Invoice_Supported_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Invoice_Supported_YN = value
                NotifyPropertyChanged("Invoice_Supported_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Invoice_Supported_YN)) Then
                If Not value.Equals(m_Invoice_Supported_YN) Then
                    m_Invoice_Supported_YN = value
                    NotifyPropertyChanged("Invoice_Supported_YN")
                End If
            End If
        End Set
    End Property

    Public Property Custom_Payment_YN() As String
        Get
            Return m_Custom_Payment_YN
        End Get
        Set(ByVal value As String)

            ' The last of the _YN strings. It keeps the same rules, so an empty dto value never
            ' clears a field that is currently Nothing.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Custom_Payment_YN)) Then
                m_Custom_Payment_YN = value
                NotifyPropertyChanged("Custom_Payment_YN")
            ElseIf (Not String.IsNullOrEmpty(m_Custom_Payment_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Custom_Payment_YN = value
                NotifyPropertyChanged("Custom_Payment_YN")
            ElseIf (Not String.IsNullOrEmpty(value)) And (Not String.IsNullOrEmpty(m_Custom_Payment_YN)) Then
                If Not value.Equals(m_Custom_Payment_YN) Then
                    m_Custom_Payment_YN = value
                    NotifyPropertyChanged("Custom_Payment_YN")
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' These read-only properties return the baseline written by AcceptChanges. They do not follow
    ''' later edits until the next accept.
    ''' </summary>
    Public ReadOnly Property OriginalRef_Sale_Pay_CD() As String
        Get
            Return m_OrgRef_Sale_Pay_CD
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalReg_Bal_Card_Pymt_YN() As String
        Get
            Return m_OrgReg_Bal_Card_Pymt_YN
        End Get
    End Property

    ''' <summary>
    ''' Original dates keep whatever Date value and Kind were current when AcceptChanges ran.
    ''' </summary>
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

    Public ReadOnly Property OriginalAccounting_Item_ID() As Nullable(Of Decimal)
        Get
            Return m_OrgAccounting_Item_ID
        End Get
    End Property

    Public ReadOnly Property OriginalCreated_By_Accounting_YN() As String
        Get
            Return m_OrgCreated_By_Accounting_YN
        End Get
    End Property

    Public ReadOnly Property OriginalInvoice_Supported_YN() As String
        Get
            Return m_OrgInvoice_Supported_YN
        End Get
    End Property

    Public ReadOnly Property OriginalCustom_Payment_YN() As String
        Get
            Return m_OrgCustom_Payment_YN
        End Get
    End Property


    ''' <summary>
    ''' The key is the string code, so it is Nothing or empty until Ref_Sale_Pay_CD is set.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Ref_Sale_Pay_CD
        End Get
    End Property

#End Region

#Region "Dto Functions"

    Public Sub LoadDataFromDto(ByVal dto As dtoPOS_Ref_Pymt)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoPOS_Ref_Pymt, ByVal Accept As Boolean)

        ' Loading goes through the setters, so only differing values raise NotifyPropertyChanged
        ' between the bracketing base calls. A dto value of "" leaves a current Nothing as it is.
        Call StartDataLoad()

        m_Dto = dto

        DtoGUID = dto.DtoGUID
        ' Taken straight from the dto, so a deleted record stays flagged after loading.
        IsDeleted = dto.IsDeleted

        Ref_Sale_Pay_CD = dto.Ref_Sale_Pay_CD
        Name_TX = dto.Name_TX
        Reg_Bal_Card_Pymt_YN = dto.Reg_Bal_Card_Pymt_YN
        ' Each date is compared by ticks when loaded, so an equal date from the dto raises no
        ' notification.
        Creat_DT = dto.Creat_DT
        Creat_BY = dto.Creat_BY
        Mod_DT = dto.Mod_DT
        Mod_BY = dto.Mod_BY
        Activ_YN = dto.Activ_YN
        Accounting_Item_ID = dto.Accounting_Item_ID
        Created_By_Accounting_YN = dto.Created_By_Accounting_YN
        Invoice_Supported_YN = dto.Invoice_Supported_YN
        Custom_Payment_YN = dto.Custom_Payment_YN

        Call EndDataLoad()

        ' The one-argument overload passes True, so a plain load makes the loaded values the new
        ' baseline. Passing False keeps the earlier baseline in the Original properties.
        If Accept Then AcceptChanges()

        ' Child dtos load after the accept step.
        Call LoadDataInChildDtos()

    End Sub

    Public Function GetDto() As PosCommon.dtoPOS_Ref_Pymt

        ' A new dto is built each time and replaces m_Dto, so earlier dtos returned by this method
        ' are not reused.
        m_Dto = New dtoPOS_Ref_Pymt

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted

        ' An inserted object reports only IsInserted, and HasChanges is set only for objects that
        ' were not inserted.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If

        ' Values are read through the property getters, so each nullable goes over as Nothing or
        ' its value.
        m_Dto.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
        m_Dto.Name_TX = Name_TX
        m_Dto.Reg_Bal_Card_Pymt_YN = Reg_Bal_Card_Pymt_YN
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Mod_DT = Mod_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Accounting_Item_ID = Accounting_Item_ID
        m_Dto.Created_By_Accounting_YN = Created_By_Accounting_YN
        m_Dto.Invoice_Supported_YN = Invoice_Supported_YN
        m_Dto.Custom_Payment_YN = Custom_Payment_YN

        ' Runs after all twelve values are on the new dto.
        Call GetChildDtos()

        Return m_Dto

    End Function

    Public Function GetClone() As POS_Ref_Pymt
        ' The copy is built with New(), so it starts from LoadNew before its values are set
        ' through the setters.
        Dim clone As New POS_Ref_Pymt
        ' A fresh Guid gives the copy its own identity in dto round trips. IsDeleted, ParentList
        ' and the baseline are not copied.
        clone.DtoGUID = Guid.NewGuid
        clone.Ref_Sale_Pay_CD = Ref_Sale_Pay_CD
        clone.Name_TX = Name_TX
        clone.Reg_Bal_Card_Pymt_YN = Reg_Bal_Card_Pymt_YN
        clone.Creat_DT = Creat_DT
        clone.Creat_BY = Creat_BY
        clone.Mod_DT = Mod_DT
        clone.Mod_BY = Mod_BY
        clone.Activ_YN = Activ_YN
        clone.Accounting_Item_ID = Accounting_Item_ID
        clone.Created_By_Accounting_YN = Created_By_Accounting_YN
        clone.Invoice_Supported_YN = Invoice_Supported_YN
        clone.Custom_Payment_YN = Custom_Payment_YN
        Return clone
    End Function
#End Region

End Class
