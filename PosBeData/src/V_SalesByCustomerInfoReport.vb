' Holds one row of a sales-by-customer report as a bindable business object with eleven string or
' nullable columns, and each column raises a change notification only when its value really
' changes. Data comes in through LoadDataFromDto or the field-setting constructor and goes out
' through GetDto, and DtoGUID ties the object to its DTO. Each column keeps three values: the
' current field, an edit buffer that BeginEdit fills and CancelEdit restores, and a snapshot that
' AcceptChanges takes and the Original properties read. A CancelEdit on a new row also removes the
' row from its ParentList collection.
Imports System.Data.SqlClient
Imports GoodsDataDAL
Imports GalriVik
Imports PosCommon


Imports PosBeData.PosDataObjects


Partial Public Class V_SalesByCustomerInfoReport
    Inherits GalriVik.BaseBizDataObject

    ''' <summary>
    ''' Cust_Count_NR and Per_Dol_Sold_NR are simple stored values: they raise no change
    ''' notification and take no part in the edit buffer, the original snapshot, GetDto or GetClone.
    ''' </summary>
    Private _Cust_Count_NR As Decimal
    Public Property Cust_Count_NR As Decimal
        Get
            Return _Cust_Count_NR
        End Get
        Set(ByVal value As Decimal)
            _Cust_Count_NR = value
        End Set
    End Property

    Private _Per_Dol_Sold_NR As Decimal
    Public Property Per_Dol_Sold_NR As Decimal
        Get
            Return _Per_Dol_Sold_NR
        End Get
        Set(ByVal value As Decimal)
            _Per_Dol_Sold_NR = value
        End Set
    End Property

    ''' <summary>
    ''' With no As clause, this field and its property are typed Object; like the two figures above,
    ''' it stays outside the DTO, edit and clone paths.
    ''' </summary>
    Private _Average_Dol_Sold_NR
    Public Property Average_Dol_Sold_NR
        Get
            Return _Average_Dol_Sold_NR
        End Get
        Set(ByVal value)
            _Average_Dol_Sold_NR = value
        End Set
    End Property

    ''' <summary>
    ''' Starts a fresh row through the base LoadNew, and GetClone builds its copies with this
    ''' constructor.
    ''' </summary>
    Public Sub New()

        LoadNew()

    End Sub

    ''' <summary>
    ''' Writes the fields directly and skips the setters, so no PropertyChanged is raised and
    ''' LoadNew is not called; the Original values stay unset until AcceptChanges runs.
    ''' </summary>
    Public Sub New( _
                ByVal nCust_Info_TX As String, _
                ByVal nStore_ID As Nullable(Of Decimal), _
                ByVal nDol_Sold_NR As Nullable(Of Decimal), _
                ByVal nName_TX As String, _
                ByVal nSale_Dtl_DT As Nullable(Of DateTime), _
                ByVal nSale_ID As Nullable(Of Decimal), _
                ByVal nRef_Sale_Dtl_CD As String, _
                ByVal nQty_Sold_NR As Nullable(Of Decimal), _
                ByVal nExt_Price_NR As Nullable(Of Decimal), _
                ByVal nDept_ID As Nullable(Of Decimal), _
                ByVal nWeight_Status_CD As String)

        m_Cust_Info_TX = nCust_Info_TX
        m_Store_ID = nStore_ID
        m_Dol_Sold_NR = nDol_Sold_NR
        m_Name_TX = nName_TX
        m_Sale_Dtl_DT = nSale_Dtl_DT
        m_Sale_ID = nSale_ID
        m_Ref_Sale_Dtl_CD = nRef_Sale_Dtl_CD
        m_Qty_Sold_NR = nQty_Sold_NR
        m_Ext_Price_NR = nExt_Price_NR
        m_Dept_ID = nDept_ID
        m_Weight_Status_CD = nWeight_Status_CD

    End Sub

    ''' <summary>
    ''' Friend, so the owning collection in this assembly can link the row without going through the
    ''' property; CancelEdit reads it to drop a new row.
    ''' </summary>
    Friend m_ParentList As V_SalesByCustomerInfoReportCollection
    Public Property ParentList As V_SalesByCustomerInfoReportCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_SalesByCustomerInfoReportCollection)
            m_ParentList = value
        End Set
    End Property

    ''' <summary>
    ''' Copies every current column into the m_Org fields that the Original properties return, then
    ''' lets the base class finish its own accept step.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        m_OrgCust_Info_TX = m_Cust_Info_TX
        m_OrgStore_ID = m_Store_ID
        m_OrgDol_Sold_NR = m_Dol_Sold_NR
        m_OrgName_TX = m_Name_TX
        m_OrgSale_Dtl_DT = m_Sale_Dtl_DT
        m_OrgSale_ID = m_Sale_ID
        m_OrgRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
        m_OrgQty_Sold_NR = m_Qty_Sold_NR
        m_OrgExt_Price_NR = m_Ext_Price_NR
        m_OrgDept_ID = m_Dept_ID
        m_OrgWeight_Status_CD = m_Weight_Status_CD
        MyBase.AcceptChanges()
    End Sub

#Region " Create, Save and Change an object  "

    ''' <summary>
    ''' Only the first BeginEdit of an edit session fills the m_Old buffer, and later calls leave it
    ''' alone. So CancelEdit returns to the values seen when editing began: with Sale_ID 5,
    ''' BeginEdit, set 6, BeginEdit, set 7, then CancelEdit restores 5.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        If Not m_Editing Then
            ' Save the base values in a shadow buffer.
            m_OldCust_Info_TX = m_Cust_Info_TX
            m_OldStore_ID = m_Store_ID
            m_OldDol_Sold_NR = m_Dol_Sold_NR
            m_OldName_TX = m_Name_TX
            m_OldSale_Dtl_DT = m_Sale_Dtl_DT
            m_OldSale_ID = m_Sale_ID
            m_OldRef_Sale_Dtl_CD = m_Ref_Sale_Dtl_CD
            m_OldQty_Sold_NR = m_Qty_Sold_NR
            m_OldExt_Price_NR = m_Ext_Price_NR
            m_OldDept_ID = m_Dept_ID
            m_OldWeight_Status_CD = m_Weight_Status_CD
        End If
        ' The flag is set after the check, so it stays True across repeated BeginEdit calls until
        ' CancelEdit clears it.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' Restores the fields directly rather than through the setters, so bound listeners get no
    ''' PropertyChanged for the rollback.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If m_Editing Then
            ' Restore the base values from the shadow buffer.
            m_Cust_Info_TX = m_OldCust_Info_TX
            m_Store_ID = m_OldStore_ID
            m_Dol_Sold_NR = m_OldDol_Sold_NR
            m_Name_TX = m_OldName_TX
            m_Sale_Dtl_DT = m_OldSale_Dtl_DT
            m_Sale_ID = m_OldSale_ID
            m_Ref_Sale_Dtl_CD = m_OldRef_Sale_Dtl_CD
            m_Qty_Sold_NR = m_OldQty_Sold_NR
            m_Ext_Price_NR = m_OldExt_Price_NR
            m_Dept_ID = m_OldDept_ID
            m_Weight_Status_CD = m_OldWeight_Status_CD
        End If
        ' This check does not depend on m_Editing, so a new row is dropped from its list even
        ' without a prior BeginEdit; a new row with no ParentList is only reset, and a row that is
        ' not new is never removed here.
        If m_NewObject And m_ParentList IsNot Nothing Then
            ' If we are a new object, remove ourselves from our parent list.
            m_ParentList.Remove(Me)
        End If
        m_Editing = False
    End Sub

#End Region


#Region " Properties and Methods "

    ''' <summary>
    ''' Identity shared with the DTO: LoadDataFromDto takes it from the DTO, GetDto writes it back,
    ''' and GetClone gives the copy a new one.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    Public Property DtoGUID() As System.Guid
        Get
            Return m_DtoGUID
        End Get
        Set(ByVal Value As System.Guid)
            m_DtoGUID = Value
        End Set
    End Property

    ''' <summary>
    ''' The last DTO loaded or built; GetDto replaces it with a new instance on every call.
    ''' </summary>
    Private m_Dto As dtoV_SalesByCustomerInfoReport

    Private m_Cust_Info_TX As String
    Public Property Cust_Info_TX As String
        Get
            Return m_Cust_Info_TX
        End Get
        Set(ByVal value As String)
            ' Null and empty strings count as the same value. A change is stored and notified only
            ' when moving between empty and non-empty, or between two different non-empty strings
            ' compared case-sensitively. For example, current Nothing with value "" leaves the
            ' field Nothing and raises nothing, while "abc" to "ABC" notifies.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cust_Info_TX) Then
                m_Cust_Info_TX = value
                MyBase.NotifyPropertyChanged("Cust_Info_TX")
            ElseIf Not String.IsNullOrEmpty(m_Cust_Info_TX) And String.IsNullOrEmpty(value) Then
                m_Cust_Info_TX = value
                MyBase.NotifyPropertyChanged("Cust_Info_TX")
            Else
                If Not String.IsNullOrEmpty(value) _
                AndAlso Not String.IsNullOrEmpty(m_Cust_Info_TX) _
                AndAlso Not value.Equals(m_Cust_Info_TX) Then
                    m_Cust_Info_TX = value
                    MyBase.NotifyPropertyChanged("Cust_Info_TX")
                End If
            End If
        End Set
    End Property
    Private m_Store_ID As Nullable(Of Decimal)
    Public Property Store_ID As Nullable(Of Decimal)
        Get
            ' Returns an empty Nullable when unset, otherwise a new Nullable that holds the same
            ' value.
            If Not m_Store_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Notifies only on a real change: null to value, value to null, or two values that
            ' Nullable.Equals finds unequal. Assigning Nothing over Nothing, or 3.0 over 3, does
            ' nothing because Decimal equality ignores trailing zeros, so the stored 3 keeps its
            ' scale.
            If value.HasValue And Not m_Store_ID.HasValue Then
                m_Store_ID = value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf Not value.HasValue And m_Store_ID.HasValue Then
                m_Store_ID = value
                MyBase.NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                MyBase.NotifyPropertyChanged("Store_ID")
            End If
        End Set
    End Property
    Private m_Dol_Sold_NR As Nullable(Of Decimal)
    Public Property Dol_Sold_NR As Nullable(Of Decimal)
        Get
            If Not m_Dol_Sold_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dol_Sold_NR.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Uses the same change rule as Store_ID.
            If value.HasValue And Not m_Dol_Sold_NR.HasValue Then
                m_Dol_Sold_NR = value
                MyBase.NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf Not value.HasValue And m_Dol_Sold_NR.HasValue Then
                m_Dol_Sold_NR = value
                MyBase.NotifyPropertyChanged("Dol_Sold_NR")
            ElseIf value.HasValue AndAlso m_Dol_Sold_NR.HasValue AndAlso Not value.Equals(m_Dol_Sold_NR) Then
                m_Dol_Sold_NR = value
                MyBase.NotifyPropertyChanged("Dol_Sold_NR")
            End If
        End Set
    End Property

    Private m_Name_TX As String
    Public Property Name_TX As String
        Get
            Return m_Name_TX
        End Get
        Set(ByVal value As String)
            ' Uses the same null-equals-empty rule as Cust_Info_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Name_TX) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Name_TX = value
                MyBase.NotifyPropertyChanged("Name_TX")
            Else
                If Not String.IsNullOrEmpty(value) _
                AndAlso Not String.IsNullOrEmpty(m_Name_TX) _
                AndAlso Not value.Equals(m_Name_TX) Then
                    m_Name_TX = value
                    MyBase.NotifyPropertyChanged("Name_TX")
                End If
            End If
        End Set
    End Property
    Private m_Sale_Dtl_DT As Nullable(Of DateTime)
    Public Property Sale_Dtl_DT As Nullable(Of DateTime)
        Get
            If Not m_Sale_Dtl_DT.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of DateTime)(m_Sale_Dtl_DT.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of DateTime))
            ' Uses the same rule as Store_ID; DateTime equality compares ticks only, so the same
            ' ticks with a different Kind count as unchanged.
            If value.HasValue And Not m_Sale_Dtl_DT.HasValue Then
                m_Sale_Dtl_DT = value
                MyBase.NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf Not value.HasValue And m_Sale_Dtl_DT.HasValue Then
                m_Sale_Dtl_DT = value
                MyBase.NotifyPropertyChanged("Sale_Dtl_DT")
            ElseIf value.HasValue AndAlso m_Sale_Dtl_DT.HasValue AndAlso Not value.Equals(m_Sale_Dtl_DT) Then
                m_Sale_Dtl_DT = value
                MyBase.NotifyPropertyChanged("Sale_Dtl_DT")
            End If
        End Set
    End Property
    Private m_Sale_ID As Nullable(Of Decimal)
    Public Property Sale_ID As Nullable(Of Decimal)
        Get
            If Not m_Sale_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Sale_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Uses the same change rule as Store_ID.
            If value.HasValue And Not m_Sale_ID.HasValue Then
                m_Sale_ID = value
                MyBase.NotifyPropertyChanged("Sale_ID")
            ElseIf Not value.HasValue And m_Sale_ID.HasValue Then
                m_Sale_ID = value
                MyBase.NotifyPropertyChanged("Sale_ID")
            ElseIf value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not value.Equals(m_Sale_ID) Then
                m_Sale_ID = value
                MyBase.NotifyPropertyChanged("Sale_ID")
            End If
        End Set
    End Property

    Private m_Ref_Sale_Dtl_CD As String
    Public Property Ref_Sale_Dtl_CD As String
        Get
            Return m_Ref_Sale_Dtl_CD
        End Get
        Set(ByVal value As String)
            ' Uses the same null-equals-empty rule as Cust_Info_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) Then
                m_Ref_Sale_Dtl_CD = value
                MyBase.NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            ElseIf Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) And String.IsNullOrEmpty(value) Then
                m_Ref_Sale_Dtl_CD = value
                MyBase.NotifyPropertyChanged("Ref_Sale_Dtl_CD")
            Else
                If Not String.IsNullOrEmpty(value) _
                AndAlso Not String.IsNullOrEmpty(m_Ref_Sale_Dtl_CD) _
                AndAlso Not value.Equals(m_Ref_Sale_Dtl_CD) Then
                    m_Ref_Sale_Dtl_CD = value
                    MyBase.NotifyPropertyChanged("Ref_Sale_Dtl_CD")
                End If
            End If
        End Set
    End Property
    Private m_Qty_Sold_NR As Nullable(Of Decimal)
    Public Property Qty_Sold_NR As Nullable(Of Decimal)
        Get
            If Not m_Qty_Sold_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Qty_Sold_NR.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Uses the same change rule as Store_ID.
            If value.HasValue And Not m_Qty_Sold_NR.HasValue Then
                m_Qty_Sold_NR = value
                MyBase.NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf Not value.HasValue And m_Qty_Sold_NR.HasValue Then
                m_Qty_Sold_NR = value
                MyBase.NotifyPropertyChanged("Qty_Sold_NR")
            ElseIf value.HasValue AndAlso m_Qty_Sold_NR.HasValue AndAlso Not value.Equals(m_Qty_Sold_NR) Then
                m_Qty_Sold_NR = value
                MyBase.NotifyPropertyChanged("Qty_Sold_NR")
            End If
        End Set
    End Property
    Private m_Ext_Price_NR As Nullable(Of Decimal)
    Public Property Ext_Price_NR As Nullable(Of Decimal)
        Get
            If Not m_Ext_Price_NR.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Ext_Price_NR.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Uses the same change rule as Store_ID.
            If value.HasValue And Not m_Ext_Price_NR.HasValue Then
                m_Ext_Price_NR = value
                MyBase.NotifyPropertyChanged("Ext_Price_NR")
            ElseIf Not value.HasValue And m_Ext_Price_NR.HasValue Then
                m_Ext_Price_NR = value
                MyBase.NotifyPropertyChanged("Ext_Price_NR")
            ElseIf value.HasValue AndAlso m_Ext_Price_NR.HasValue AndAlso Not value.Equals(m_Ext_Price_NR) Then
                m_Ext_Price_NR = value
                MyBase.NotifyPropertyChanged("Ext_Price_NR")
            End If
        End Set
    End Property
    Private m_Dept_ID As Nullable(Of Decimal)
    Public Property Dept_ID As Nullable(Of Decimal)
        Get
            If Not m_Dept_ID.HasValue Then
                Return Nothing
            Else
                Return New Nullable(Of Decimal)(m_Dept_ID.Value)
            End If
        End Get
        Set(ByVal value As Nullable(Of Decimal))
            ' Uses the same change rule as Store_ID.
            If value.HasValue And Not m_Dept_ID.HasValue Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            ElseIf Not value.HasValue And m_Dept_ID.HasValue Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            ElseIf value.HasValue AndAlso m_Dept_ID.HasValue AndAlso Not value.Equals(m_Dept_ID) Then
                m_Dept_ID = value
                MyBase.NotifyPropertyChanged("Dept_ID")
            End If
        End Set
    End Property

    Private m_Weight_Status_CD As String
    Public Property Weight_Status_CD As String
        Get
            Return m_Weight_Status_CD
        End Get
        Set(ByVal value As String)
            ' Uses the same null-equals-empty rule as Cust_Info_TX.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Weight_Status_CD) Then
                m_Weight_Status_CD = value
                MyBase.NotifyPropertyChanged("Weight_Status_CD")
            ElseIf Not String.IsNullOrEmpty(m_Weight_Status_CD) And String.IsNullOrEmpty(value) Then
                m_Weight_Status_CD = value
                MyBase.NotifyPropertyChanged("Weight_Status_CD")
            Else
                If Not String.IsNullOrEmpty(value) _
                AndAlso Not String.IsNullOrEmpty(m_Weight_Status_CD) _
                AndAlso Not value.Equals(m_Weight_Status_CD) Then
                    m_Weight_Status_CD = value
                    MyBase.NotifyPropertyChanged("Weight_Status_CD")
                End If
            End If
        End Set
    End Property

#Region " Original: the original property values that the object was filled with. "

    ''' <summary>
    ''' Edit buffer: the first BeginEdit writes it and CancelEdit reads it back; it is separate from
    ''' the m_Org snapshot below and is never exposed.
    ''' </summary>
    Private m_OldCust_Info_TX As String
    Private m_OldStore_ID As Nullable(Of Decimal)
    Private m_OldDol_Sold_NR As Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldSale_Dtl_DT As Nullable(Of DateTime)
    Private m_OldSale_ID As Nullable(Of Decimal)
    Private m_OldRef_Sale_Dtl_CD As String
    Private m_OldQty_Sold_NR As Nullable(Of Decimal)
    Private m_OldExt_Price_NR As Nullable(Of Decimal)
    Private m_OldDept_ID As Nullable(Of Decimal)
    Private m_OldWeight_Status_CD As String

    ''' <summary>
    ''' AcceptChanges fills this snapshot; before AcceptChanges first runs, these fields hold
    ''' Nothing and so do the Original properties.
    ''' </summary>
    Private m_OrgCust_Info_TX As String
    Public ReadOnly Property OriginalCust_Info_TX As String
        Get
            Return m_OrgCust_Info_TX
        End Get
    End Property
    Private m_OrgStore_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalStore_ID As Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Private m_OrgDol_Sold_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalDol_Sold_NR As Nullable(Of Decimal)
        Get
            Return m_OrgDol_Sold_NR
        End Get
    End Property
    Private m_OrgName_TX As String
    Public ReadOnly Property OriginalName_TX As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Private m_OrgSale_Dtl_DT As Nullable(Of DateTime)
    Public ReadOnly Property OriginalSale_Dtl_DT As Nullable(Of DateTime)
        Get
            Return m_OrgSale_Dtl_DT
        End Get
    End Property
    Private m_OrgSale_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalSale_ID As Nullable(Of Decimal)
        Get
            Return m_OrgSale_ID
        End Get
    End Property

    Private m_OrgRef_Sale_Dtl_CD As String
    Public ReadOnly Property OriginalRef_Sale_Dtl_CD As String
        Get
            Return m_OrgRef_Sale_Dtl_CD
        End Get
    End Property
    Private m_OrgQty_Sold_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalQty_Sold_NR As Nullable(Of Decimal)
        Get
            Return m_OrgQty_Sold_NR
        End Get
    End Property
    Private m_OrgExt_Price_NR As Nullable(Of Decimal)
    Public ReadOnly Property OriginalExt_Price_NR As Nullable(Of Decimal)
        Get
            Return m_OrgExt_Price_NR
        End Get
    End Property
    Private m_OrgDept_ID As Nullable(Of Decimal)
    Public ReadOnly Property OriginalDept_ID As Nullable(Of Decimal)
        Get
            Return m_OrgDept_ID
        End Get
    End Property

    Private m_OrgWeight_Status_CD As String
    Public ReadOnly Property OriginalWeight_Status_CD As String
        Get
            Return m_OrgWeight_Status_CD
        End Get
    End Property
#End Region

    ''' <summary>
    ''' Always returns Nothing, so no key value is exposed for this row.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
        Get
            Return Nothing
        End Get
    End Property


    ''' <summary>
    ''' Loads and accepts in one step, so afterwards the Original values match the DTO.
    ''' </summary>
    Overloads Sub LoadDataFromDto(ByVal dto As dtoV_SalesByCustomerInfoReport)
        LoadDataFromDto(dto, True)
    End Sub

    '
    ' Default method to load data from a DTO.
    '
    Overloads Sub LoadDataFromDto(ByVal dto As dtoV_SalesByCustomerInfoReport, Accept As Boolean)
        ' dto must not be Nothing: reading dto.DtoGUID would throw after StartDataLoad, and
        ' EndDataLoad would then never be called. The columns go through the setters, so their
        ' change rules apply to loaded values.
        StartDataLoad()
        m_Dto = dto
        DtoGUID = dto.DtoGUID
        IsDeleted = dto.IsDeleted

        ' With the field holding Nothing and dto.Cust_Info_TX = "", the field stays Nothing, and a
        ' later GetDto sends Nothing rather than the empty string.
        Cust_Info_TX = dto.Cust_Info_TX
        Store_ID = dto.Store_ID
        Dol_Sold_NR = dto.Dol_Sold_NR
        Name_TX = dto.Name_TX
        Sale_Dtl_DT = dto.Sale_Dtl_DT
        Sale_ID = dto.Sale_ID
        Ref_Sale_Dtl_CD = dto.Ref_Sale_Dtl_CD
        Qty_Sold_NR = dto.Qty_Sold_NR
        Ext_Price_NR = dto.Ext_Price_NR
        Dept_ID = dto.Dept_ID
        Weight_Status_CD = dto.Weight_Status_CD
        EndDataLoad()
        ' With Accept False, the Original values keep whatever AcceptChanges last recorded.
        If Accept Then
            AcceptChanges()
        End If
        ' Child DTOs are loaded after the columns and after any AcceptChanges call.
        LoadDataInChildDtos()
    End Sub

    Public Function GetDto() As dtoV_SalesByCustomerInfoReport
        ' A new DTO is built on every call, so an earlier returned DTO is not changed by this one,
        ' and m_Dto ends up pointing at the latest.
        m_Dto = New dtoV_SalesByCustomerInfoReport()

        m_Dto.DtoGUID = DtoGUID
        m_Dto.IsDeleted = IsDeleted
        ' IsInserted takes priority: an inserted row's DTO gets IsInserted True and this code does
        ' not set HasChanges on it, while HasChanges is set only for rows that are not inserted
        ' and have changes.
        If IsInserted Then
            m_Dto.IsInserted = True
        Else
            If HasChanges Then
                m_Dto.HasChanges = True
            End If
        End If


        m_Dto.Cust_Info_TX = Cust_Info_TX
        m_Dto.Store_ID = Store_ID
        m_Dto.Dol_Sold_NR = Dol_Sold_NR
        m_Dto.Name_TX = Name_TX
        m_Dto.Sale_Dtl_DT = Sale_Dtl_DT
        m_Dto.Sale_ID = Sale_ID
        m_Dto.Ref_Sale_Dtl_CD = Ref_Sale_Dtl_CD
        m_Dto.Qty_Sold_NR = Qty_Sold_NR
        m_Dto.Ext_Price_NR = Ext_Price_NR
        m_Dto.Dept_ID = Dept_ID
        m_Dto.Weight_Status_CD = Weight_Status_CD

        ' Child DTOs are gathered only after all columns have been copied onto m_Dto.
        GetChildDtos()
        Return m_Dto
    End Function

    ''' <summary>
    ''' Builds a detached copy with a new DtoGUID and the eleven report columns passed through the
    ''' new object's setters. ParentList, the Original snapshot, the edit buffer and the three extra
    ''' figures are not carried over, so CancelEdit on the copy cannot touch this row's list.
    ''' </summary>
    Public Function GetClone() As V_SalesByCustomerInfoReport

        Return New V_SalesByCustomerInfoReport() With {.DtoGUID = System.Guid.NewGuid, .Cust_Info_TX = Cust_Info_TX _
            , .Store_ID = Store_ID _
            , .Dol_Sold_NR = Dol_Sold_NR _
            , .Name_TX = Name_TX _
            , .Sale_Dtl_DT = Sale_Dtl_DT _
            , .Sale_ID = Sale_ID _
            , .Ref_Sale_Dtl_CD = Ref_Sale_Dtl_CD _
            , .Qty_Sold_NR = Qty_Sold_NR _
            , .Ext_Price_NR = Ext_Price_NR _
            , .Dept_ID = Dept_ID _
            , .Weight_Status_CD = Weight_Status_CD _
            }

    End Function

#End Region

End Class
