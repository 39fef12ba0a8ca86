' Holds one row of a voided-sales audit report as a bindable object that keeps three copies of
' each of its thirteen columns: the current values, a snapshot taken by BeginEdit for CancelEdit
' to restore, and a baseline written by AcceptChanges and exposed through the Original properties.
' Rows are filled by the full constructor, by LoadDataFromDto (which assigns through the property
' setters and then accepts by default), or by GetClone. GetDto hands the data back as a new
' transfer object on each call. Setters raise NotifyPropertyChanged only when a value really
' changes. CancelEdit uses ParentList to drop a new row from its collection.
Imports PosCommon

Public Class V_AuditVoidedSalesReport
	Inherits GalriVik.BaseBizDataObject

#Region " Constructors "

	''' <summary>
	''' Runs the inherited LoadNew. All thirteen value fields start as Nothing until a setter or
	''' LoadDataFromDto fills them.
	''' </summary>
	Public Sub New()
		LoadNew()
	End Sub

    ''' <summary>
    ''' Writes the fields directly rather than through the setters, so no change notifications are
    ''' raised. It calls neither LoadNew nor AcceptChanges, so every Original property returns
    ''' Nothing until AcceptChanges runs.
    ''' </summary>
    Public Sub New(
            ByVal nSale_ID As System.Nullable(Of Decimal), _
            ByVal nReg_Num_NR As System.Nullable(Of Decimal), _
            ByVal nPOS_Sale_NR As System.Nullable(Of Decimal), _
            ByVal nTrans_DT As System.Nullable(Of DateTime), _
            ByVal nUserNum As System.Nullable(Of Decimal), _
            ByVal nUsers_UserID As System.Nullable(Of Decimal), _
            ByVal nStore_ID As System.Nullable(Of Decimal), _
            ByVal nStore_Name As String, _
            ByVal nUserFullName As String, _
            ByVal nUserName As String, _
            ByVal nAuditType As String, _
            ByVal nTrans_Complete_DT As System.Nullable(Of DateTime), _
            ByVal nTotal_NR As System.Nullable(Of Decimal))

        m_Sale_ID = nSale_ID
        m_Reg_Num_NR = nReg_Num_NR
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Trans_DT = nTrans_DT
        m_UserNum = nUserNum
        m_Users_UserID = nUsers_UserID
        m_Store_ID = nStore_ID
        m_Store_Name = nStore_Name
        m_UserFullName = nUserFullName
        m_UserName = nUserName
        m_AuditType = nAuditType
        m_Trans_Complete_DT = nTrans_Complete_DT
        m_Total_NR = nTotal_NR

    End Sub

#End Region

#Region " Fields "

       ''' <summary>
       ''' Identifies the row across transfer-object round trips. LoadDataFromDto copies it in and
       ''' GetDto copies it out, while GetClone gives the copy a fresh Guid.
       ''' </summary>
       Private m_DtoGUID As Guid
       ''' <summary>
       ''' Holds the transfer object last loaded by LoadDataFromDto or last built by GetDto. GetDto
       ''' replaces it on every call.
       ''' </summary>
       Private m_Dto As dtoV_AuditVoidedSalesReport

       ''' <summary>
       ''' Current values, read and written through the public properties.
       ''' </summary>
       Private m_Sale_ID As System.Nullable(Of Decimal)
       Private m_Reg_Num_NR As System.Nullable(Of Decimal)
       Private m_POS_Sale_NR As System.Nullable(Of Decimal)
       Private m_Trans_DT As System.Nullable(Of DateTime)
       Private m_UserNum As System.Nullable(Of Decimal)
       Private m_Users_UserID As System.Nullable(Of Decimal)
       Private m_Store_ID As System.Nullable(Of Decimal)
       Private m_Store_Name As String
       Private m_UserFullName As String
       Private m_UserName As String
       Private m_AuditType As String
       Private m_Trans_Complete_DT As System.Nullable(Of DateTime)
       Private m_Total_NR As System.Nullable(Of Decimal)


       ''' <summary>
       ''' Edit snapshot. The first BeginEdit of an edit session fills it and CancelEdit copies it
       ''' back.
       ''' </summary>
       Private m_OldSale_ID As System.Nullable(Of Decimal)
       Private m_OldReg_Num_NR As System.Nullable(Of Decimal)
       Private m_OldPOS_Sale_NR As System.Nullable(Of Decimal)
       Private m_OldTrans_DT As System.Nullable(Of DateTime)
       Private m_OldUserNum As System.Nullable(Of Decimal)
       Private m_OldUsers_UserID As System.Nullable(Of Decimal)
       Private m_OldStore_ID As System.Nullable(Of Decimal)
       Private m_OldStore_Name As String
       Private m_OldUserFullName As String
       Private m_OldUserName As String
       Private m_OldAuditType As String
       Private m_OldTrans_Complete_DT As System.Nullable(Of DateTime)
       Private m_OldTotal_NR As System.Nullable(Of Decimal)


       ''' <summary>
       ''' Accepted baseline. Only AcceptChanges writes these fields, and they are read through the
       ''' Original properties.
       ''' </summary>
       Private m_OrgSale_ID As System.Nullable(Of Decimal)
       Private m_OrgReg_Num_NR As System.Nullable(Of Decimal)
       Private m_OrgPOS_Sale_NR As System.Nullable(Of Decimal)
       Private m_OrgTrans_DT As System.Nullable(Of DateTime)
       Private m_OrgUserNum As System.Nullable(Of Decimal)
       Private m_OrgUsers_UserID As System.Nullable(Of Decimal)
       Private m_OrgStore_ID As System.Nullable(Of Decimal)
       Private m_OrgStore_Name As String
       Private m_OrgUserFullName As String
       Private m_OrgUserName As String
       Private m_OrgAuditType As String
       Private m_OrgTrans_Complete_DT As System.Nullable(Of DateTime)
       Private m_OrgTotal_NR As System.Nullable(Of Decimal)


    ''' <summary>
    ''' Declared Friend so the collection can set the link without the property. CancelEdit reads it
    ''' to remove a new row.
    ''' </summary>
    Friend m_ParentList As V_AuditVoidedSalesReportCollection

#End Region

#Region " Methods "
       ''' <summary>
       ''' Copies the current values into the baseline before the base call, so the Original
       ''' properties match the current state once it returns. The edit snapshot is left alone, so a
       ''' CancelEdit after AcceptChanges in an open edit still restores the values from before the
       ''' edit.
       ''' </summary>
       Public Overrides Sub AcceptChanges()
		m_OrgSale_ID = m_Sale_ID
		m_OrgReg_Num_NR = m_Reg_Num_NR
		m_OrgPOS_Sale_NR = m_POS_Sale_NR
		m_OrgTrans_DT = m_Trans_DT
		m_OrgUserNum = m_UserNum
		m_OrgUsers_UserID = m_Users_UserID
		m_OrgStore_ID = m_Store_ID
		m_OrgStore_Name = m_Store_Name
		m_OrgUserFullName = m_UserFullName
		m_OrgUserName = m_UserName
		m_OrgAuditType = m_AuditType
		m_OrgTrans_Complete_DT = m_Trans_Complete_DT
		m_OrgTotal_NR = m_Total_NR

		MyBase.AcceptChanges()
	End Sub

	''' <summary>
	''' The m_Editing guard keeps the first snapshot when calls are nested. For example, BeginEdit
	''' with Total_NR 5 stores 5. Setting 7 and calling BeginEdit again skips the copy, so
	''' CancelEdit restores 5, not 7.
	''' </summary>
	Public Overrides Sub BeginEdit()
		If Not m_Editing Then
			m_OldSale_ID = m_Sale_ID
			m_OldReg_Num_NR = m_Reg_Num_NR
			m_OldPOS_Sale_NR = m_POS_Sale_NR
			m_OldTrans_DT = m_Trans_DT
			m_OldUserNum = m_UserNum
			m_OldUsers_UserID = m_Users_UserID
			m_OldStore_ID = m_Store_ID
			m_OldStore_Name = m_Store_Name
			m_OldUserFullName = m_UserFullName
			m_OldUserName = m_UserName
			m_OldAuditType = m_AuditType
			m_OldTrans_Complete_DT = m_Trans_Complete_DT
			m_OldTotal_NR = m_Total_NR

		End If
		m_Editing = True
	End Sub

	''' <summary>
	''' Restores the snapshot only while an edit is open. It assigns fields directly, so restored
	''' values raise no change notifications.
	''' </summary>
	Public Overrides Sub CancelEdit()
		If m_Editing Then
			m_Sale_ID = m_OldSale_ID
			m_Reg_Num_NR = m_OldReg_Num_NR
			m_POS_Sale_NR = m_OldPOS_Sale_NR
			m_Trans_DT = m_OldTrans_DT
			m_UserNum = m_OldUserNum
			m_Users_UserID = m_OldUsers_UserID
			m_Store_ID = m_OldStore_ID
			m_Store_Name = m_OldStore_Name
			m_UserFullName = m_OldUserFullName
			m_UserName = m_OldUserName
			m_AuditType = m_OldAuditType
			m_Trans_Complete_DT = m_OldTrans_Complete_DT
			m_Total_NR = m_OldTotal_NR

		End If
		' This test sits outside the m_Editing check, so CancelEdit on a new row removes it from
		' its collection even when no BeginEdit came first.
		If (m_NewObject) Then
			If Not (m_ParentList Is Nothing) Then
				m_ParentList.Remove(Me)
			End If
		End If
		' Ends the edit session, so the next BeginEdit takes a new snapshot.
		m_Editing = False
	End Sub

#End Region

#Region " Public Properties "

	    ''' <summary>
	    ''' Reads and writes the same field the collection can set directly.
	    ''' </summary>
	    Public Property ParentList As V_AuditVoidedSalesReportCollection
	        Get
	            Return m_ParentList
	        End Get
	        Set(ByVal Val As V_AuditVoidedSalesReportCollection)
	            m_ParentList = Val
	        End Set
	    End Property

	    Public Property DtoGUID As Guid
	        Get
	            Return m_DtoGUID
	        End Get
	        Set(ByVal Val As Guid)
	            m_DtoGUID = Val
	        End Set
	    End Property

	    ''' <summary>
	    ''' The getter returns Nothing or a new Nullable holding the same value. The setter assigns
	    ''' and notifies in three cases: Nothing to a value, a value to Nothing, or one value to a
	    ''' different value. Nothing to Nothing, or equal values, changes nothing. The comparison is
	    ''' numeric, so with 1.0 stored, setting 1.00 keeps 1.0 and raises no event. Using And
	    ''' instead of AndAlso in the first two tests does no harm, because HasValue cannot throw.
	    ''' </summary>
	    Public Property Sale_ID As System.Nullable(Of Decimal)
	        Get
	            If m_Sale_ID Is Nothing Then
	                Return Nothing
	            End If
	            Return New System.Nullable(Of Decimal)(m_Sale_ID.Value)
	        End Get
	        Set(ByVal Val As System.Nullable(Of Decimal))
	            If Val.HasValue And Not m_Sale_ID.HasValue Then
	                m_Sale_ID = Val
	                NotifyPropertyChanged("Sale_ID")
	            ElseIf m_Sale_ID.HasValue And Not Val.HasValue Then
	                m_Sale_ID = Val
	                NotifyPropertyChanged("Sale_ID")
	            ElseIf Val.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not Val.Equals(m_Sale_ID) Then
	                m_Sale_ID = Val
	                NotifyPropertyChanged("Sale_ID")
	            End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same change test as Sale_ID.
	    ''' </summary>
	    Public Property Reg_Num_NR As System.Nullable(Of Decimal)
	        Get
	            If m_Reg_Num_NR Is Nothing Then
	                Return Nothing
	            End If
	            Return New System.Nullable(Of Decimal)(m_Reg_Num_NR.Value)
	        End Get
	        Set(ByVal Val As System.Nullable(Of Decimal))
	            If Val.HasValue And Not m_Reg_Num_NR.HasValue Then
	                m_Reg_Num_NR = Val
	                NotifyPropertyChanged("Reg_Num_NR")
	            ElseIf m_Reg_Num_NR.HasValue And Not Val.HasValue Then
	                m_Reg_Num_NR = Val
	                NotifyPropertyChanged("Reg_Num_NR")
	            ElseIf Val.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not Val.Equals(m_Reg_Num_NR) Then
	                m_Reg_Num_NR = Val
	                NotifyPropertyChanged("Reg_Num_NR")
	            End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same change test as Sale_ID.
	    ''' </summary>
	    Public Property POS_Sale_NR As System.Nullable(Of Decimal)
	        Get
	            If m_POS_Sale_NR Is Nothing Then
	                Return Nothing
	            End If
	            Return New System.Nullable(Of Decimal)(m_POS_Sale_NR.Value)
	        End Get
	        Set(ByVal Val As System.Nullable(Of Decimal))
	            If Val.HasValue And Not m_POS_Sale_NR.HasValue Then
	                m_POS_Sale_NR = Val
	                NotifyPropertyChanged("POS_Sale_NR")
	            ElseIf m_POS_Sale_NR.HasValue And Not Val.HasValue Then
	                m_POS_Sale_NR = Val
	                NotifyPropertyChanged("POS_Sale_NR")
	            ElseIf Val.HasValue AndAlso m_POS_Sale_NR.HasValue AndAlso Not Val.Equals(m_POS_Sale_NR) Then
	                m_POS_Sale_NR = Val
	                NotifyPropertyChanged("POS_Sale_NR")
	            End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same change test, applied to DateTime. Any difference in ticks counts as a change and
	    ''' raises the event.
	    ''' </summary>
	    Public Property Trans_DT As System.Nullable(Of DateTime)
	        Get
	            If m_Trans_DT Is Nothing Then
	                Return Nothing
	            End If
	            Return New System.Nullable(Of DateTime)(m_Trans_DT.Value)
	        End Get
	        Set(ByVal Val As System.Nullable(Of DateTime))
	            If Val.HasValue And Not m_Trans_DT.HasValue Then
	                m_Trans_DT = Val
	                NotifyPropertyChanged("Trans_DT")
	            ElseIf m_Trans_DT.HasValue And Not Val.HasValue Then
	                m_Trans_DT = Val
	                NotifyPropertyChanged("Trans_DT")
	            ElseIf Val.HasValue AndAlso m_Trans_DT.HasValue AndAlso Not Val.Equals(m_Trans_DT) Then
	                m_Trans_DT = Val
	                NotifyPropertyChanged("Trans_DT")
	            End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same change test as Sale_ID.
	    ''' </summary>
	    Public Property UserNum As System.Nullable(Of Decimal)
	        Get
	            If m_UserNum Is Nothing Then
	                Return Nothing
	            End If
	            Return New System.Nullable(Of Decimal)(m_UserNum.Value)
	        End Get
	        Set(ByVal Val As System.Nullable(Of Decimal))
	            If Val.HasValue And Not m_UserNum.HasValue Then
	                m_UserNum = Val
	                NotifyPropertyChanged("UserNum")
	            ElseIf m_UserNum.HasValue And Not Val.HasValue Then
	                m_UserNum = Val
	                NotifyPropertyChanged("UserNum")
	            ElseIf Val.HasValue AndAlso m_UserNum.HasValue AndAlso Not Val.Equals(m_UserNum) Then
	                m_UserNum = Val
	                NotifyPropertyChanged("UserNum")
	            End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same change test as Sale_ID.
	    ''' </summary>
	    Public Property Users_UserID As System.Nullable(Of Decimal)
	        Get
	            If m_Users_UserID Is Nothing Then
	                Return Nothing
	            End If
	            Return New System.Nullable(Of Decimal)(m_Users_UserID.Value)
	        End Get
	        Set(ByVal Val As System.Nullable(Of Decimal))
	            If Val.HasValue And Not m_Users_UserID.HasValue Then
	                m_Users_UserID = Val
	                NotifyPropertyChanged("Users_UserID")
	            ElseIf m_Users_UserID.HasValue And Not Val.HasValue Then
	                m_Users_UserID = Val
	                NotifyPropertyChanged("Users_UserID")
	            ElseIf Val.HasValue AndAlso m_Users_UserID.HasValue AndAlso Not Val.Equals(m_Users_UserID) Then
	                m_Users_UserID = Val
	                NotifyPropertyChanged("Users_UserID")
	            End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same change test as Sale_ID.
	    ''' </summary>
	    Public Property Store_ID As System.Nullable(Of Decimal)
	        Get
	            If m_Store_ID Is Nothing Then
	                Return Nothing
	            End If
	            Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
	        End Get
	        Set(ByVal Val As System.Nullable(Of Decimal))
	            If Val.HasValue And Not m_Store_ID.HasValue Then
	                m_Store_ID = Val
	                NotifyPropertyChanged("Store_ID")
	            ElseIf m_Store_ID.HasValue And Not Val.HasValue Then
	                m_Store_ID = Val
	                NotifyPropertyChanged("Store_ID")
	            ElseIf Val.HasValue AndAlso m_Store_ID.HasValue AndAlso Not Val.Equals(m_Store_ID) Then
	                m_Store_ID = Val
	                NotifyPropertyChanged("Store_ID")
	            End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Treats Nothing and the empty string as the same value. Setting "" over Nothing, or
	    ''' Nothing over "", keeps the stored value and raises no event. Between two non-empty
	    ''' strings the comparison is ordinal and case-sensitive, so "Main" to "main" counts as a
	    ''' change.
	    ''' </summary>
	    Public Property Store_Name As String
	        Get
	            Return m_Store_Name
	        End Get
	        Set(ByVal Val As String)
                If Not String.IsNullOrEmpty(Val) And String.IsNullOrEmpty(m_Store_Name) Then
                    m_Store_Name = Val
                    NotifyPropertyChanged("Store_Name")
                ElseIf Not String.IsNullOrEmpty(m_Store_Name) And String.IsNullOrEmpty(Val) Then
                    m_Store_Name = Val
                    NotifyPropertyChanged("Store_Name")
                ElseIf Not String.IsNullOrEmpty(Val) AndAlso Not String.IsNullOrEmpty(m_Store_Name) AndAlso Not Val.Equals(m_Store_Name) Then
                    m_Store_Name = Val
                    NotifyPropertyChanged("Store_Name")
                End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same empty-or-Nothing rule as Store_Name.
	    ''' </summary>
	    Public Property UserFullName As String
	        Get
	            Return m_UserFullName
	        End Get
	        Set(ByVal Val As String)
                If Not String.IsNullOrEmpty(Val) And String.IsNullOrEmpty(m_UserFullName) Then
                    m_UserFullName = Val
                    NotifyPropertyChanged("UserFullName")
                ElseIf Not String.IsNullOrEmpty(m_UserFullName) And String.IsNullOrEmpty(Val) Then
                    m_UserFullName = Val
                    NotifyPropertyChanged("UserFullName")
                ElseIf Not String.IsNullOrEmpty(Val) AndAlso Not String.IsNullOrEmpty(m_UserFullName) AndAlso Not Val.Equals(m_UserFullName) Then
                    m_UserFullName = Val
                    NotifyPropertyChanged("UserFullName")
                End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same empty-or-Nothing rule as Store_Name.
	    ''' </summary>
	    Public Property UserName As String
	        Get
	            Return m_UserName
	        End Get
	        Set(ByVal Val As String)
                If Not String.IsNullOrEmpty(Val) And String.IsNullOrEmpty(m_UserName) Then
                    m_UserName = Val
                    NotifyPropertyChanged("UserName")
                ElseIf Not String.IsNullOrEmpty(m_UserName) And String.IsNullOrEmpty(Val) Then
                    m_UserName = Val
                    NotifyPropertyChanged("UserName")
                ElseIf Not String.IsNullOrEmpty(Val) AndAlso Not String.IsNullOrEmpty(m_UserName) AndAlso Not Val.Equals(m_UserName) Then
                    m_UserName = Val
                    NotifyPropertyChanged("UserName")
                End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same empty-or-Nothing rule as Store_Name.
	    ''' </summary>
	    Public Property AuditType As String
	        Get
	            Return m_AuditType
	        End Get
	        Set(ByVal Val As String)
                If Not String.IsNullOrEmpty(Val) And String.IsNullOrEmpty(m_AuditType) Then
                    m_AuditType = Val
                    NotifyPropertyChanged("AuditType")
                ElseIf Not String.IsNullOrEmpty(m_AuditType) And String.IsNullOrEmpty(Val) Then
                    m_AuditType = Val
                    NotifyPropertyChanged("AuditType")
                ElseIf Not String.IsNullOrEmpty(Val) AndAlso Not String.IsNullOrEmpty(m_AuditType) AndAlso Not Val.Equals(m_AuditType) Then
                    m_AuditType = Val
                    NotifyPropertyChanged("AuditType")
                End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same change test as Trans_DT.
	    ''' </summary>
	    Public Property Trans_Complete_DT As System.Nullable(Of DateTime)
	        Get
	            If m_Trans_Complete_DT Is Nothing Then
	                Return Nothing
	            End If
	            Return New System.Nullable(Of DateTime)(m_Trans_Complete_DT.Value)
	        End Get
	        Set(ByVal Val As System.Nullable(Of DateTime))
	            If Val.HasValue And Not m_Trans_Complete_DT.HasValue Then
	                m_Trans_Complete_DT = Val
	                NotifyPropertyChanged("Trans_Complete_DT")
	            ElseIf m_Trans_Complete_DT.HasValue And Not Val.HasValue Then
	                m_Trans_Complete_DT = Val
	                NotifyPropertyChanged("Trans_Complete_DT")
	            ElseIf Val.HasValue AndAlso m_Trans_Complete_DT.HasValue AndAlso Not Val.Equals(m_Trans_Complete_DT) Then
	                m_Trans_Complete_DT = Val
	                NotifyPropertyChanged("Trans_Complete_DT")
	            End If
	        End Set
	    End Property


	    ''' <summary>
	    ''' Same change test as Sale_ID.
	    ''' </summary>
	    Public Property Total_NR As System.Nullable(Of Decimal)
	        Get
	            If m_Total_NR Is Nothing Then
	                Return Nothing
	            End If
	            Return New System.Nullable(Of Decimal)(m_Total_NR.Value)
	        End Get
	        Set(ByVal Val As System.Nullable(Of Decimal))
	            If Val.HasValue And Not m_Total_NR.HasValue Then
	                m_Total_NR = Val
	                NotifyPropertyChanged("Total_NR")
	            ElseIf m_Total_NR.HasValue And Not Val.HasValue Then
	                m_Total_NR = Val
	                NotifyPropertyChanged("Total_NR")
	            ElseIf Val.HasValue AndAlso m_Total_NR.HasValue AndAlso Not Val.Equals(m_Total_NR) Then
	                m_Total_NR = Val
	                NotifyPropertyChanged("Total_NR")
	            End If
	        End Set
	    End Property


	''' <summary>
	''' The Original properties return the baseline from the last AcceptChanges, or Nothing if it
	''' has never run. They do not change while the current values are being edited.
	''' </summary>
	Public ReadOnly Property OriginalSale_ID As System.Nullable(Of Decimal)
	    Get
	        Return m_OrgSale_ID
	    End Get
	End Property

	Public ReadOnly Property OriginalReg_Num_NR As System.Nullable(Of Decimal)
	    Get
	        Return m_OrgReg_Num_NR
	    End Get
	End Property

	Public ReadOnly Property OriginalPOS_Sale_NR As System.Nullable(Of Decimal)
	    Get
	        Return m_OrgPOS_Sale_NR
	    End Get
	End Property

	Public ReadOnly Property OriginalTrans_DT As System.Nullable(Of DateTime)
	    Get
	        Return m_OrgTrans_DT
	    End Get
	End Property

	Public ReadOnly Property OriginalUserNum As System.Nullable(Of Decimal)
	    Get
	        Return m_OrgUserNum
	    End Get
	End Property

	Public ReadOnly Property OriginalUsers_UserID As System.Nullable(Of Decimal)
	    Get
	        Return m_OrgUsers_UserID
	    End Get
	End Property

	Public ReadOnly Property OriginalStore_ID As System.Nullable(Of Decimal)
	    Get
	        Return m_OrgStore_ID
	    End Get
	End Property

	Public ReadOnly Property OriginalStore_Name As String
	    Get
	        Return m_OrgStore_Name
	    End Get
	End Property

	Public ReadOnly Property OriginalUserFullName As String
	    Get
	        Return m_OrgUserFullName
	    End Get
	End Property

	Public ReadOnly Property OriginalUserName As String
	    Get
	        Return m_OrgUserName
	    End Get
	End Property

	Public ReadOnly Property OriginalAuditType As String
	    Get
	        Return m_OrgAuditType
	    End Get
	End Property

	Public ReadOnly Property OriginalTrans_Complete_DT As System.Nullable(Of DateTime)
	    Get
	        Return m_OrgTrans_Complete_DT
	    End Get
	End Property

	Public ReadOnly Property OriginalTotal_NR As System.Nullable(Of Decimal)
	    Get
	        Return m_OrgTotal_NR
	    End Get
	End Property


#End Region

   ''' <summary>
   ''' Always returns Nothing, so the row carries no primary key of its own.
   ''' </summary>
   Public Overrides ReadOnly Property PkId As Object
       Get
           Return Nothing
       End Get
   End Property


#Region " Dto Methods "

''' <summary>
''' Loads the row and accepts the loaded values as the new baseline.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditVoidedSalesReport)
	LoadDataFromDto(dto, True)
End Sub


''' <summary>
''' The dto is used immediately, so it must not be Nothing. When Accept is False, the Original
''' properties keep their earlier baseline, while the current values take the loaded data.
''' </summary>
Public Sub LoadDataFromDto(ByVal dto As dtoV_AuditVoidedSalesReport, Accept As Boolean)
    StartDataLoad()
	' Loading keeps this reference until GetDto replaces it.
	m_Dto = dto
	DtoGUID = dto.DtoGUID
	IsDeleted = dto.IsDeleted
	' The values pass through the setters, so their change rules apply. For example, loading ""
	' into a name that holds Nothing leaves Nothing, while loading Nothing over a stored value
	' clears it.
	Sale_ID = dto.Sale_ID
   	Reg_Num_NR = dto.Reg_Num_NR
   	POS_Sale_NR = dto.POS_Sale_NR
   	Trans_DT = dto.Trans_DT
   	UserNum = dto.UserNum
   	Users_UserID = dto.Users_UserID
   	Store_ID = dto.Store_ID
   	Store_Name = dto.Store_Name
   	UserFullName = dto.UserFullName
   	UserName = dto.UserName
   	AuditType = dto.AuditType
   	Trans_Complete_DT = dto.Trans_Complete_DT
   	Total_NR = dto.Total_NR
    EndDataLoad()

	' Accepting comes after EndDataLoad and before the child load, so the baseline holds the
	' freshly loaded values by the time LoadDataInChildDtos runs.
	If Accept Then AcceptChanges()

	LoadDataInChildDtos()
End Sub

''' <summary>
''' Builds a new transfer object on each call and keeps it in m_Dto. Values are read through the
''' getters, so Nothing stays Nothing.
''' </summary>
Public Function GetDto() As dtoV_AuditVoidedSalesReport
 	m_Dto = New dtoV_AuditVoidedSalesReport()
 	
	m_Dto.DtoGUID = DtoGUID
	m_Dto.IsDeleted = IsDeleted
	' IsInserted takes precedence. An inserted row that also has changes gets only IsInserted set,
	' and HasChanges stays at the transfer object's default.
	If IsInserted Then
		m_Dto.IsInserted = True
	ElseIf HasChanges Then
		m_Dto.HasChanges = True
	End If

	m_Dto.Sale_ID = Sale_ID
   	m_Dto.Reg_Num_NR = Reg_Num_NR
   	m_Dto.POS_Sale_NR = POS_Sale_NR
   	m_Dto.Trans_DT = Trans_DT
   	m_Dto.UserNum = UserNum
   	m_Dto.Users_UserID = Users_UserID
   	m_Dto.Store_ID = Store_ID
   	m_Dto.Store_Name = Store_Name
   	m_Dto.UserFullName = UserFullName
   	m_Dto.UserName = UserName
   	m_Dto.AuditType = AuditType
   	m_Dto.Trans_Complete_DT = Trans_Complete_DT
   	m_Dto.Total_NR = Total_NR
	' GetChildDtos runs only after m_Dto holds the new object with all fields copied.
	GetChildDtos()
	Return m_Dto
End Function

''' <summary>
''' Builds the copy with the parameterless constructor and fills it through the setters, so LoadNew
''' runs on the copy. It gets a new DtoGUID. ParentList, IsDeleted and the transfer object are not
''' carried over, and its Original properties stay Nothing because AcceptChanges is never called.
''' </summary>
Public Function GetClone() As V_AuditVoidedSalesReport
   	Return New V_AuditVoidedSalesReport() With _
       		{
           		.DtoGUID = Guid.NewGuid(),
           		.Sale_ID = Me.Sale_ID,
           		.Reg_Num_NR = Me.Reg_Num_NR,
           		.POS_Sale_NR = Me.POS_Sale_NR,
           		.Trans_DT = Me.Trans_DT,
           		.UserNum = Me.UserNum,
           		.Users_UserID = Me.Users_UserID,
           		.Store_ID = Me.Store_ID,
           		.Store_Name = Me.Store_Name,
           		.UserFullName = Me.UserFullName,
           		.UserName = Me.UserName,
           		.AuditType = Me.AuditType,
           		.Trans_Complete_DT = Me.Trans_Complete_DT,
           		.Total_NR = Me.Total_NR
       		}

End Function


#End Region

End Class
