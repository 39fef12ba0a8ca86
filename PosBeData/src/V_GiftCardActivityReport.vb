' Holds one row of a gift-card activity report as an editable object. It keeps three copies of
' each of its eight values: the current one, an edit snapshot taken by BeginEdit and restored by
' CancelEdit, and an accepted snapshot taken by AcceptChanges and read through the Original
' properties. LoadDataFromDto fills the object from a dto and can accept the values at once.
' GetDto builds a fresh dto from the current values, and GetClone copies those values into a new
' object with a new GUID.
Imports GalriVik
Imports PosCommon

Public Class V_GiftCardActivityReport
    Inherits BaseBizDataObject

#Region " Class Member Declarations "
    ''' <summary>
    ''' Copied to and from the dto's DtoGUID; GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Points to the dto most recently loaded or built, since both LoadDataFromDto and GetDto
    ''' replace it.
    ''' </summary>
    Private m_Dto As dtoV_GiftCardActivityReport
    Private m_Card_No_TX, m_Activ_YN, m_Auth_YN, m_Desc_Tx As String
    Private m_Trans_DT As System.Nullable(Of DateTime)
    Private m_Amnt_NR, m_Reg_No_NR, m_Sale_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Edit snapshot: written by BeginEdit and copied back by CancelEdit.
    ''' </summary>
    Private m_OldCard_No_TX, m_OldActiv_YN, m_OldAuth_YN, m_OldDesc_Tx As String
    Private m_OldTrans_DT As System.Nullable(Of DateTime)
    Private m_OldAmnt_NR, m_OldReg_No_NR, m_OldSale_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Accepted snapshot: written only by AcceptChanges and exposed through the Original
    ''' properties.
    ''' </summary>
    Private m_OrgCard_No_TX, m_OrgActiv_YN, m_OrgAuth_YN, m_OrgDesc_Tx As String
    Private m_OrgTrans_DT As System.Nullable(Of DateTime)
    Private m_OrgAmnt_NR, m_OrgReg_No_NR, m_OrgSale_ID As System.Nullable(Of Decimal)
    ''' <summary>
    ''' Friend, so code elsewhere in the assembly can set it without the property; CancelEdit
    ''' removes the object from this list when it is new.
    ''' </summary>
    Friend m_ParentList As V_GiftCardActivityReportCollection
#End Region


#Region " Constuctors "

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Writes the fields directly, so no change notification is raised and no base set-up runs. The
    ''' Old and Org snapshots stay Nothing until BeginEdit or AcceptChanges is called.
    ''' </summary>
    Public Sub New(ByVal nCard_No_TX As String, _
                    ByVal nActiv_YN As String, _
                    ByVal nTrans_DT As System.Nullable(Of DateTime), _
                    ByVal nAmnt_NR As System.Nullable(Of Decimal), _
                    ByVal nReg_No_NR As System.Nullable(Of Decimal), _
                    ByVal nAuth_YN As String, _
                    ByVal nDesc_Tx As String, _
                    ByVal nSale_ID As System.Nullable(Of Decimal) _
                    )
        m_Card_No_TX = nCard_No_TX
        m_Activ_YN = nActiv_YN
        m_Trans_DT = nTrans_DT
        m_Amnt_NR = nAmnt_NR
        m_Reg_No_NR = nReg_No_NR
        m_Auth_YN = nAuth_YN
        m_Desc_Tx = nDesc_Tx
        m_Sale_ID = nSale_ID
    End Sub

#End Region
    Public Property ParentList() As V_GiftCardActivityReportCollection
        Get
            Return Me.m_ParentList
        End Get
        Set(ByVal vParent As V_GiftCardActivityReportCollection)
            Me.m_ParentList = vParent
        End Set
    End Property
    ''' <summary>
    ''' Takes the current values as the new baseline before the base class runs its own accept step,
    ''' so the Original properties match what was accepted.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgCard_No_TX = m_Card_No_TX
        m_OrgActiv_YN = m_Activ_YN
        m_OrgTrans_DT = m_Trans_DT
        m_OrgAmnt_NR = m_Amnt_NR
        m_OrgReg_No_NR = m_Reg_No_NR
        m_OrgAuth_YN = m_Auth_YN
        m_OrgDesc_Tx = m_Desc_Tx
        m_OrgSale_ID = m_Sale_ID
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only on the first call, so calling BeginEdit twice keeps the
        ' values from before the first call.
        If Not m_Editing Then
            m_OldCard_No_TX = m_Card_No_TX
            m_OldActiv_YN = m_Activ_YN
            m_OldTrans_DT = m_Trans_DT
            m_OldAmnt_NR = m_Amnt_NR
            m_OldReg_No_NR = m_Reg_No_NR
            m_OldAuth_YN = m_Auth_YN
            m_OldDesc_Tx = m_Desc_Tx
            m_OldSale_ID = m_Sale_ID
        End If
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the snapshot only while an edit is open; a second CancelEdit changes no value.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            m_Card_No_TX = m_OldCard_No_TX
            m_Activ_YN = m_OldActiv_YN
            m_Trans_DT = m_OldTrans_DT
            m_Amnt_NR = m_OldAmnt_NR
            m_Reg_No_NR = m_OldReg_No_NR
            m_Auth_YN = m_OldAuth_YN
            m_Desc_Tx = m_OldDesc_Tx
            m_Sale_ID = m_OldSale_ID
        End If
        ' This runs even when no edit was open, so a new object held by a list leaves that list on
        ' any CancelEdit.
        If m_NewObject And (Not m_ParentList Is Nothing) Then
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#Region " Define Public Properties"

    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As Guid)
            m_DtoGUID = Value
        End Set
    End Property

    Public Property Card_No_TX() As String
        Get
            Return m_Card_No_TX
        End Get
        Set(ByVal Value As String)
            ' A change is stored and announced only in three cases: a value is set where there was
            ' none, a value is cleared, or one text replaces a different one. Nothing and "" count
            ' as the same, so setting "" over Nothing stores nothing and leaves Nothing. Equals
            ' compares case-sensitively, so "Y" replaced by "y" does notify.
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Card_No_TX) Then
                m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf Not String.IsNullOrEmpty(m_Card_No_TX) And String.IsNullOrEmpty(Value) Then
                m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Card_No_TX) AndAlso Not Value.Equals(m_Card_No_TX) Then
                m_Card_No_TX = Value
                NotifyPropertyChanged("Card_No_TX")
            End If

        End Set
    End Property

    ''' <summary>
    ''' Uses the same three-case change rule as Card_No_TX.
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
    ''' The getter returns a nullable with the same state and value as the field.
    ''' </summary>
    Public Property Trans_DT() As System.Nullable(Of DateTime)
        Get
            If Not m_Trans_DT.HasValue Then
                Return New System.Nullable(Of DateTime)
            Else
                Return New System.Nullable(Of DateTime)(m_Trans_DT.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of DateTime))
            If Value.HasValue And Not m_Trans_DT.HasValue Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf m_Trans_DT.HasValue And Not Value.HasValue Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            ElseIf Value.HasValue AndAlso m_Trans_DT.HasValue AndAlso Not Value.Equals(m_Trans_DT) Then
                m_Trans_DT = Value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property


    ''' <summary>
    ''' A null amount stays null; nothing is changed to zero.
    ''' </summary>
    Public Property Amnt_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Amnt_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Amnt_NR.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Amnt_NR.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf m_Amnt_NR.HasValue And Not Value.HasValue Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            ElseIf Value.HasValue AndAlso m_Amnt_NR.HasValue AndAlso Not Value.Equals(m_Amnt_NR) Then
                m_Amnt_NR = Value
                NotifyPropertyChanged("Amnt_NR")
            End If
        End Set
    End Property


    ''' <summary>
    ''' Uses the same null and equality rules as Amnt_NR.
    ''' </summary>
    Public Property Reg_No_NR() As System.Nullable(Of Decimal)
        Get
            If Not m_Reg_No_NR.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Reg_No_NR.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Reg_No_NR.HasValue Then
                m_Reg_No_NR = Value
                NotifyPropertyChanged("Reg_No_NR")
            ElseIf m_Reg_No_NR.HasValue And Not Value.HasValue Then
                m_Reg_No_NR = Value
                NotifyPropertyChanged("Reg_No_NR")
            ElseIf Value.HasValue AndAlso m_Reg_No_NR.HasValue AndAlso Not Value.Equals(m_Reg_No_NR) Then
                m_Reg_No_NR = Value
                NotifyPropertyChanged("Reg_No_NR")
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same change rule as the other text properties.
    ''' </summary>
    Public Property Auth_YN() As String
        Get
            Return m_Auth_YN
        End Get
        Set(ByVal Value As String)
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
    ''' Uses the same change rule as the other text properties.
    ''' </summary>
    Public Property Desc_Tx() As String
        Get
            Return m_Desc_Tx
        End Get
        Set(ByVal Value As String)
            If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Desc_Tx) Then
                m_Desc_Tx = Value
                NotifyPropertyChanged("Desc_Tx")
            ElseIf Not String.IsNullOrEmpty(m_Desc_Tx) And String.IsNullOrEmpty(Value) Then
                m_Desc_Tx = Value
                NotifyPropertyChanged("Desc_Tx")
            ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Desc_Tx) AndAlso Not Value.Equals(m_Desc_Tx) Then
                m_Desc_Tx = Value
                NotifyPropertyChanged("Desc_Tx")
            End If

        End Set
    End Property


    ''' <summary>
    ''' Uses the same null and equality rules as Amnt_NR.
    ''' </summary>
    Public Property Sale_ID() As System.Nullable(Of Decimal)
        Get
            If Not m_Sale_ID.HasValue Then
                Return New System.Nullable(Of Decimal)
            Else
                Return New System.Nullable(Of Decimal)(m_Sale_ID.Value)
            End If

        End Get
        Set(ByVal Value As System.Nullable(Of Decimal))
            If Value.HasValue And Not m_Sale_ID.HasValue Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf m_Sale_ID.HasValue And Not Value.HasValue Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            ElseIf Value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not Value.Equals(m_Sale_ID) Then
                m_Sale_ID = Value
                NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property

    ''' <summary>
    ''' This and the other Original properties return the values from the last AcceptChanges, or
    ''' Nothing if it has never run.
    ''' </summary>
    Public ReadOnly Property OriginalCard_No_TX() As String
        Get
            Return m_OrgCard_No_TX
        End Get
    End Property

    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgTrans_DT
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

    Public ReadOnly Property OriginalAuth_YN() As String
        Get
            Return m_OrgAuth_YN
        End Get
    End Property

    Public ReadOnly Property OriginalDesc_Tx() As String
        Get
            Return m_OrgDesc_Tx
        End Get
    End Property

    Public ReadOnly Property OriginalSale_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgSale_ID
        End Get
    End Property

#End Region

    ''' <summary>
    ''' No key value is reported for this object.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing
        End Get
    End Property

#Region "Loading/Unpacking a dto "
    ''' <summary>
    ''' Loads the dto and accepts its values as the new baseline.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_GiftCardActivityReport)
        LoadDataFromDto(dto, True)
    End Sub

    ''' <summary>
    ''' dto must not be Nothing, because its fields are read without a check. StartDataLoad and
    ''' EndDataLoad enclose the field copies, and the change handling that follows runs after both.
    ''' </summary>
    Public Sub LoadDataFromDto(ByVal dto As dtoV_GiftCardActivityReport, ByVal Accept As Boolean)
        StartDataLoad()

        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted
        ' Values pass through the setters, so the null-equals-empty rule applies: loading "" onto
        ' a field that holds Nothing leaves Nothing.
        Card_No_TX = dto.Card_No_TX
        Activ_YN = dto.Activ_YN
        Trans_DT = dto.Trans_DT
        Amnt_NR = dto.Amnt_NR
        Reg_No_NR = dto.Reg_No_NR
        Auth_YN = dto.Auth_YN
        Desc_Tx = dto.Desc_Tx
        Sale_ID = dto.Sale_ID
        EndDataLoad()
        ' With Accept False, the Original properties keep their earlier values, which lets the
        ' caller compare them with the loaded data.
        If Accept Then
            AcceptChanges()
        End If
        ' Runs after the accept step whatever the value of Accept.
        LoadDataInChildDtos()
    End Sub

#End Region
#Region "Getting a dto from data in object "
    ''' <summary>
    ''' A new dto is built on each call. Its flags come from the base state and its values come from
    ''' the current fields, not the snapshots.
    ''' </summary>
    Public Function GetDto() As dtoV_GiftCardActivityReport

        m_Dto = New dtoV_GiftCardActivityReport
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority, so an inserted row that also has changes is sent with only
        ' IsInserted set. IsDeleted is copied separately above.
        If IsInserted Then
            m_Dto.IsInserted = True
        ElseIf HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Card_No_TX = Card_No_TX
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Trans_DT = Trans_DT
        m_Dto.Amnt_NR = Amnt_NR
        m_Dto.Reg_No_NR = Reg_No_NR
        m_Dto.Auth_YN = Auth_YN
        m_Dto.Desc_Tx = Desc_Tx
        m_Dto.Sale_ID = Sale_ID
        ' Runs after every field is copied and before the dto is returned.
        GetChildDtos()
        Return m_Dto

    End Function

#End Region
    ''' <summary>
    ''' Copies only the current values through the setters of a new object built with New(). The
    ''' snapshots, IsDeleted and ParentList are not copied.
    ''' </summary>
    Public Function GetClone() As V_GiftCardActivityReport
        Dim lNewObject As New V_GiftCardActivityReport
        ' A new GUID keeps the clone's dto separate from the source's dto.
        lNewObject.DtoGUID = Guid.NewGuid
        lNewObject.Card_No_TX = Card_No_TX
        lNewObject.Activ_YN = Activ_YN
        lNewObject.Trans_DT = Trans_DT
        lNewObject.Amnt_NR = Amnt_NR
        lNewObject.Reg_No_NR = Reg_No_NR
        lNewObject.Auth_YN = Auth_YN
        lNewObject.Desc_Tx = Desc_Tx
        lNewObject.Sale_ID = Sale_ID

        Return lNewObject
    End Function

End Class
