' Holds one row of five values (two nullable decimals, a nullable date and two strings) and keeps
' live, edit-snapshot and accepted copies of each. BeginEdit fills the snapshot and CancelEdit
' writes it back, while AcceptChanges fills the accepted copy read by the Original properties.
' LoadDataFromDto runs the dto values through the change-checking setters inside StartDataLoad and
' EndDataLoad. GetDto packs the live values into a new dto along with its inserted or changed
' state. PkId gives no key for this row type.
Imports GalriVik
Imports PosCommon

Public Class V_OpenRegisterBalancingReport
    Inherits Global.GalriVik.BaseBizDataObject

#Region "Declarations"

    Private m_DtoGUID As Guid
    ''' <summary>
    ''' Refers to the dto last loaded or produced by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_OpenRegisterBalancingReport
    Private m_Store_ID As Decimal?
    Private m_Trans_DT As Date?
    Private m_Name_TX As String
    Private m_Sales_NR As Decimal?
    Private m_Ref_Reg_Bal_Sts_CD As String

    ''' <summary>
    ''' Pre-edit values, captured once per edit by BeginEdit.
    ''' </summary>
    Private m_OldStore_ID As Decimal?
    Private m_OldTrans_DT As Date?
    Private m_OldName_TX As String
    Private m_OldSales_NR As Decimal?
    Private m_OldRef_Reg_Bal_Sts_CD As String

    ''' <summary>
    ''' Values at the last AcceptChanges; they remain Nothing for objects built with the field
    ''' constructor until it is called.
    ''' </summary>
    Private m_OrgStore_ID As Decimal?
    Private m_OrgTrans_DT As Date?
    Private m_OrgName_TX As String
    Private m_OrgSales_NR As Decimal?
    Private m_OrgRef_Reg_Bal_Sts_CD As String

#End Region

#Region "Constructors"

    Public Sub New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Assigns all five fields without notification and without LoadNew.
    ''' </summary>
    Public Sub New(ByVal nStore_ID As Decimal?, ByVal nTrans_DT As Date?, ByVal nName_TX As String, ByVal nSales_NR As Decimal?, ByVal nRef_Reg_Bal_Sts_CD As String)
        m_Store_ID = nStore_ID
        m_Trans_DT = nTrans_DT
        m_Name_TX = nName_TX
        m_Sales_NR = nSales_NR
        m_Ref_Reg_Bal_Sts_CD = nRef_Reg_Bal_Sts_CD
    End Sub

#End Region

#Region "Parent"

    Friend m_ParentList As V_OpenRegisterBalancingReportCollection
    ''' <summary>
    ''' Parent List
    ''' </summary>
    Public Property ParentList() As V_OpenRegisterBalancingReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_OpenRegisterBalancingReportCollection)
            m_ParentList = value
        End Set
    End Property
#End Region

#Region "Methods"
    Public Overrides Sub AcceptChanges()
        ' Takes the current field values, including ones changed during an open edit, as the
        ' accepted set.
        m_OrgStore_ID = m_Store_ID
        m_OrgTrans_DT = m_Trans_DT
        m_OrgName_TX = m_Name_TX
        m_OrgSales_NR = m_Sales_NR
        m_OrgRef_Reg_Bal_Sts_CD = m_Ref_Reg_Bal_Sts_CD
        MyBase.AcceptChanges()
    End Sub

    Public Overrides Sub BeginEdit()
        ' The guard keeps a nested BeginEdit from replacing the snapshot with already edited
        ' values.
        If Not m_Editing Then
            m_OldStore_ID = m_Store_ID
            m_OldTrans_DT = m_Trans_DT
            m_OldName_TX = m_Name_TX
            m_OldSales_NR = m_Sales_NR
            m_OldRef_Reg_Bal_Sts_CD = m_Ref_Reg_Bal_Sts_CD
        End If
        m_Editing = True
    End Sub

    Public Overrides Sub CancelEdit()
        ' Without an open edit nothing is restored, though the parent-list removal below can still
        ' happen.
        If m_Editing Then
            m_Store_ID = m_OldStore_ID
            m_Trans_DT = m_OldTrans_DT
            m_Name_TX = m_OldName_TX
            m_Sales_NR = m_OldSales_NR
            m_Ref_Reg_Bal_Sts_CD = m_OldRef_Reg_Bal_Sts_CD
        End If

        ' A new object in a parent list is removed from it on cancel, editing or not.
        If m_NewObject And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If

        m_Editing = False
    End Sub

#End Region

#Region "Properties"

    Public Property DtoGUID As Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value
        End Set
    End Property

    Public Property Store_ID As Decimal?
        Get
            If Not m_Store_ID.HasValue Then Return Nothing
            Return m_Store_ID.Value
        End Get
        Set(ByVal value As Decimal?)
            ' Notifies only when the value really changes; setting the same store id again, or
            ' Nothing over Nothing, does nothing.
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And Not value.HasValue Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property

    Public Property Trans_DT As Date?
        Get
            If Not m_Trans_DT.HasValue Then Return Nothing
            Return m_Trans_DT.Value
        End Get
        Set(ByVal value As Date?)
            ' Date equality compares ticks only, so a value with the same ticks but a different
            ' DateTimeKind is not stored and the old Kind is kept.
            If value.HasValue And Not m_Trans_DT.HasValue Then
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            ElseIf m_Trans_DT.HasValue And Not value.HasValue Then
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            ElseIf value.HasValue AndAlso m_Trans_DT.HasValue AndAlso Not value.Equals(m_Trans_DT) Then
                m_Trans_DT = value
                NotifyPropertyChanged("Trans_DT")
            End If
        End Set
    End Property

    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' An empty string and Nothing count as the same here, so neither replaces the other;
            ' other strings compare by ordinal, case-sensitive Equals, so a change in letter case
            ' alone is stored and reported.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Name_TX) AndAlso Not value.Equals(m_Name_TX) Then
                m_Name_TX = value
                NotifyPropertyChanged("Name_TX")
            End If
        End Set
    End Property

    Public Property Sales_NR As Decimal?
        Get
            If Not m_Sales_NR.HasValue Then Return Nothing
            Return m_Sales_NR.Value
        End Get
        Set(ByVal value As Decimal?)
            ' Decimal equality ignores trailing zeros: with 10.5 stored, assigning 10.50 changes
            ' nothing and raises no notification.
            If value.HasValue And Not m_Sales_NR.HasValue Then
                m_Sales_NR = value
                NotifyPropertyChanged("Sales_NR")
            ElseIf m_Sales_NR.HasValue And Not value.HasValue Then
                m_Sales_NR = value
                NotifyPropertyChanged("Sales_NR")
            ElseIf value.HasValue AndAlso m_Sales_NR.HasValue AndAlso Not value.Equals(m_Sales_NR) Then
                m_Sales_NR = value
                NotifyPropertyChanged("Sales_NR")
            End If
        End Set
    End Property

    Public Property Ref_Reg_Bal_Sts_CD As String
        Get
            Return m_Ref_Reg_Bal_Sts_CD
        End Get
        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Reg_Bal_Sts_CD) Then
                m_Ref_Reg_Bal_Sts_CD = value
                NotifyPropertyChanged("Ref_Reg_Bal_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Reg_Bal_Sts_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Reg_Bal_Sts_CD = value
                NotifyPropertyChanged("Ref_Reg_Bal_Sts_CD")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Ref_Reg_Bal_Sts_CD) AndAlso Not value.Equals(m_Ref_Reg_Bal_Sts_CD) Then
                m_Ref_Reg_Bal_Sts_CD = value
                NotifyPropertyChanged("Ref_Reg_Bal_Sts_CD")
            End If
        End Set
    End Property

    Public ReadOnly Property OriginalStore_ID as Decimal?
        Get 
            Return m_OrgStore_ID
        End Get
    End Property

    Public ReadOnly Property OriginalTrans_DT as Date?
        Get 
            Return m_OrgTrans_DT
        End Get
    End Property

    Public ReadOnly Property OriginalName_TX as String
        Get 
            Return m_OrgName_TX
        End Get
    End Property

    Public ReadOnly Property OriginalSales_NR as Decimal?
        Get 
            Return m_OrgSales_NR
        End Get
    End Property

    Public ReadOnly Property OriginalRef_Reg_Bal_Sts_CD as String
        Get 
            Return m_OrgRef_Reg_Bal_Sts_CD
        End Get
    End Property


    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' Always Nothing, so this row type exposes no key.
            Return Nothing
        End Get
    End Property
#End Region

#Region "Load/Collect"

    Public Sub LoadDataFromDto(ByVal dto As dtoV_OpenRegisterBalancingReport)
        LoadDataFromDto(dto, True)
    End Sub

    Public Sub LoadDataFromDto(ByVal dto As dtoV_OpenRegisterBalancingReport, ByVal Accept As Boolean)
        ' The dto must not be Nothing; each value goes through its setter, so a field already
        ' equal to the dto value raises no change while loading.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        Store_ID = dto.Store_ID
        Trans_DT = dto.Trans_DT
        Name_TX = dto.Name_TX
        Sales_NR = dto.Sales_NR
        Ref_Reg_Bal_Sts_CD = dto.Ref_Reg_Bal_Sts_CD
        EndDataLoad()
        ' Runs after EndDataLoad; passing Accept False keeps the earlier Original values, so they
        ' can be compared with the newly loaded ones.
        If Accept Then AcceptChanges()
        ' Child dtos are loaded last, after the accept step.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_OpenRegisterBalancingReport
        ' Each call builds a new dto and replaces m_Dto.
        m_Dto = New dtoV_OpenRegisterBalancingReport()
        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' HasChanges is set only for objects that are not inserted; an inserted object carries
        ' IsInserted alone.
        If Me.IsInserted() Then
            m_Dto.IsInserted = True
        Else
            If Me.HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If
        m_Dto.Store_ID = Store_ID
        m_Dto.Trans_DT = Trans_DT
        m_Dto.Name_TX = Name_TX
        m_Dto.Sales_NR = Sales_NR
        m_Dto.Ref_Reg_Bal_Sts_CD = Ref_Reg_Bal_Sts_CD

        ' Runs only after the five values are in the new m_Dto.
        GetChildDtos()

        Return m_Dto
    End Function

#End Region

    Public Function GetClone() As V_OpenRegisterBalancingReport
        ' The copy gets a new GUID and the five values through its setters; the parent list,
        ' deleted flag and Original values are not copied.
        Dim o As V_OpenRegisterBalancingReport = New V_OpenRegisterBalancingReport()
        o.DtoGUID = Guid.NewGuid()
        o.Store_ID = Store_ID
        o.Trans_DT = Trans_DT
        o.Name_TX = Name_TX
        o.Sales_NR = Sales_NR
        o.Ref_Reg_Bal_Sts_CD = Ref_Reg_Bal_Sts_CD
        Return o
    End Function
    
End Class
