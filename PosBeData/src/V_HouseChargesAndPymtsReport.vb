' Holds one row of a house charge and house payment report as an editable business object that
' keeps three sets of each field: the current values, a snapshot taken when an edit begins, and
' the values recorded at the last acceptance. Rows usually arrive through LoadDataFromDto, which
' sends a transfer object's fields through the property setters between StartDataLoad and
' EndDataLoad. By default it then accepts them, so the Original* properties match the loaded row.
' BeginEdit and CancelEdit use the Old* snapshot to roll an edit back. GetDto and GetClone copy
' the current values out into a new transfer object or a new row.
Imports GalriVik
Imports PosCommon

Public Class V_HouseChargesAndPymtsReport
    Inherits BaseBizDataObject

        ''' <summary>
        ''' Identity of the transfer object. LoadDataFromDto copies it in from the DTO, GetDto
        ''' copies it back out, and GetClone gives the clone a new one.
        ''' </summary>
        Private m_DtoGUID As Guid
        ''' <summary>
        ''' Holds the DTO most recently loaded or built. Each GetDto call replaces it with a fresh
        ''' instance.
        ''' </summary>
        Private m_Dto As dtoV_HouseChargesAndPymtsReport
        ''' <summary>
        ''' Only the exact code "HOUSE_CHRG" gives "House Charge". Any other code gives "House
        ''' Payment", including Nothing or an empty string, because VB string equality treats
        ''' Nothing as empty and does not throw.
        ''' </summary>
        Public ReadOnly Property Trans_Type_Friendly As String
            Get
                If Me.Trans_Type = "HOUSE_CHRG" Then
                    Return "House Charge"
                Else
                    Return "House Payment"
                End If
            End Get
        End Property
        ''' <summary>
        ''' Current values, read and written through the public properties below.
        ''' </summary>
        Private m_Sale_DT As Nullable(Of DateTime)
        Private m_Amnt_NR As Nullable(Of Decimal)
        Private m_Trans_Type As String
        Private m_Reg_Num_NR As Nullable(Of Decimal)
        Private m_POS_Sale_NR As Nullable(Of Decimal)
        Private m_Store_ID As Nullable(Of Decimal)
        Private m_Store_Name_TX As String
        Private m_Cust_ID As Nullable(Of Decimal)
        Private m_Customer_Name_TX As String

        ''' <summary>
        ''' Snapshot taken by BeginEdit and restored by CancelEdit. Outside an edit these fields can
        ''' be stale.
        ''' </summary>
        Private m_OldSale_DT As Nullable(Of DateTime)
        Private m_OldAmnt_NR As Nullable(Of Decimal)
        Private m_OldTrans_Type As String
        Private m_OldReg_Num_NR As Nullable(Of Decimal)
        Private m_OldPOS_Sale_NR As Nullable(Of Decimal)
        Private m_OldStore_ID As Nullable(Of Decimal)
        Private m_OldStore_Name_TX As String
        Private m_OldCust_ID As Nullable(Of Decimal)
        Private m_OldCustomer_Name_TX As String

        ''' <summary>
        ''' Values as of the last AcceptChanges, exposed read-only through the Original* properties.
        ''' They stay Nothing until AcceptChanges first runs.
        ''' </summary>
        Private m_OrgSale_DT As Nullable(Of DateTime)
        Private m_OrgAmnt_NR As Nullable(Of Decimal)
        Private m_OrgTrans_Type As String
        Private m_OrgReg_Num_NR As Nullable(Of Decimal)
        Private m_OrgPOS_Sale_NR As Nullable(Of Decimal)
        Private m_OrgStore_ID As Nullable(Of Decimal)
        Private m_OrgStore_Name_TX As String
        Private m_OrgCust_ID As Nullable(Of Decimal)
        Private m_OrgCustomer_Name_TX As String

        Public Sub New()
            LoadNew()
        End Sub
        ''' <summary>
        ''' Writes the fields directly, so no change notifications are raised and LoadNew is not
        ''' called. The Original* values remain Nothing until AcceptChanges is called.
        ''' </summary>
        Public Sub New(
   ByVal nSale_DT As Nullable(Of DateTime),
   ByVal nAmnt_NR As Nullable(Of Decimal),
   ByVal nTrans_Type As String,
   ByVal nReg_Num_NR As Nullable(Of Decimal),
   ByVal nPOS_Sale_NR As Nullable(Of Decimal),
   ByVal nStore_ID As Nullable(Of Decimal),
   ByVal nStore_Name_TX As String,
   ByVal nCust_ID As Nullable(Of Decimal),
   ByVal nCustomer_Name_TX As String)
            m_Sale_DT = nSale_DT
            m_Amnt_NR = nAmnt_NR
            m_Trans_Type = nTrans_Type
            m_Reg_Num_NR = nReg_Num_NR
            m_POS_Sale_NR = nPOS_Sale_NR
            m_Store_ID = nStore_ID
            m_Store_Name_TX = nStore_Name_TX
            m_Cust_ID = nCust_ID
            m_Customer_Name_TX = nCustomer_Name_TX

        End Sub
        ''' <summary>
        ''' Declared Friend so collection code in the same assembly can attach the row without going
        ''' through the property. CancelEdit uses it to drop a new row from its list.
        ''' </summary>
        Friend m_ParentList As V_HouseChargesAndPymtsReportCollection
        Public Property ParentList As V_HouseChargesAndPymtsReportCollection
            Get
                Return m_ParentList
            End Get
            Set(ByVal value As V_HouseChargesAndPymtsReportCollection)
                m_ParentList = value
            End Set
        End Property

        ''' <summary>
        ''' Copies every current field into its Org* counterpart before the base acceptance runs, so
        ''' afterwards each Original* property equals its current property.
        ''' </summary>
        Public Overrides Sub AcceptChanges()
            m_OrgSale_DT = m_Sale_DT
            m_OrgAmnt_NR = m_Amnt_NR
            m_OrgTrans_Type = m_Trans_Type
            m_OrgReg_Num_NR = m_Reg_Num_NR
            m_OrgPOS_Sale_NR = m_POS_Sale_NR
            m_OrgStore_ID = m_Store_ID
            m_OrgStore_Name_TX = m_Store_Name_TX
            m_OrgCust_ID = m_Cust_ID
            m_OrgCustomer_Name_TX = m_Customer_Name_TX
            MyBase.AcceptChanges()
        End Sub
        ''' <summary>
        ''' The snapshot is taken only when no edit is open, so a second BeginEdit keeps the first
        ''' snapshot. For example, with Amnt_NR at 10: BeginEdit, set 12, BeginEdit, set 15, then
        ''' CancelEdit restores 10.
        ''' </summary>
        Public Overrides Sub BeginEdit()
            If m_Editing = False Then
                m_OldSale_DT = m_Sale_DT
                m_OldAmnt_NR = m_Amnt_NR
                m_OldTrans_Type = m_Trans_Type
                m_OldReg_Num_NR = m_Reg_Num_NR
                m_OldPOS_Sale_NR = m_POS_Sale_NR
                m_OldStore_ID = m_Store_ID
                m_OldStore_Name_TX = m_Store_Name_TX
                m_OldCust_ID = m_Cust_ID
                m_OldCustomer_Name_TX = m_Customer_Name_TX
            End If
            m_Editing = True
        End Sub

        ''' <summary>
        ''' Restores the snapshot by writing fields directly, so no change notifications are raised
        ''' for the restored values. Without a prior BeginEdit the fields are left untouched.
        ''' </summary>
        Public Overrides Sub CancelEdit()
            If m_Editing = True Then
                m_Sale_DT = m_OldSale_DT
                m_Amnt_NR = m_OldAmnt_NR
                m_Trans_Type = m_OldTrans_Type
                m_Reg_Num_NR = m_OldReg_Num_NR
                m_POS_Sale_NR = m_OldPOS_Sale_NR
                m_Store_ID = m_OldStore_ID
                m_Store_Name_TX = m_OldStore_Name_TX
                m_Cust_ID = m_OldCust_ID
                m_Customer_Name_TX = m_OldCustomer_Name_TX
            End If
            ' A row still flagged as new is removed from its parent list on cancel, whether or not
            ' an edit was open. A row with no parent list is only reset.
            If m_NewObject = True And m_ParentList IsNot Nothing Then
                m_ParentList.Remove(Me)
            End If
            ' The editing flag is cleared unconditionally, so the next BeginEdit takes a fresh
            ' snapshot.
            m_Editing = False
        End Sub
        Public Property DtoGUID() As Guid
            Get
                Return m_DtoGUID
            End Get
            Set(ByVal value As Guid)
                m_DtoGUID = value
            End Set
        End Property
        ''' <summary>
        ''' The getter returns Nothing or an equal nullable value. The setter stores and notifies
        ''' only on a real change: null to value, value to null, or between two differing values.
        ''' Assigning Nothing over Nothing does nothing.
        ''' </summary>
        Public Property Sale_DT() As Nullable(Of DateTime)
            Get
                If m_Sale_DT.HasValue = False Then
                    Return Nothing
                Else
                    Return New Nullable(Of DateTime)(m_Sale_DT.Value)
                End If
            End Get
            Set(ByVal value As Nullable(Of DateTime))
                If value.HasValue = True And m_Sale_DT.HasValue = False Then
                    m_Sale_DT = value
                    NotifyPropertyChanged("Sale_DT")
                ElseIf m_Sale_DT.HasValue = True And value.HasValue = False Then
                    m_Sale_DT = value
                    NotifyPropertyChanged("Sale_DT")
                ElseIf value.HasValue = True AndAlso m_Sale_DT.HasValue = True Then
                    ' Nullable Equals compares DateTime ticks only, so two times with the same
                    ' ticks but different Kind count as unchanged. The old value is kept and no
                    ' notification is raised.
                    If value.Equals(m_Sale_DT) = False Then
                        m_Sale_DT = value
                        NotifyPropertyChanged("Sale_DT")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Same change-only rule as Sale_DT.
        ''' </summary>
        Public Property Amnt_NR() As Nullable(Of Decimal)
            Get
                If m_Amnt_NR.HasValue = False Then
                    Return Nothing
                Else
                    Return New Nullable(Of Decimal)(m_Amnt_NR.Value)
                End If
            End Get
            Set(ByVal value As Nullable(Of Decimal))
                If value.HasValue = True And m_Amnt_NR.HasValue = False Then
                    m_Amnt_NR = value
                    NotifyPropertyChanged("Amnt_NR")
                ElseIf m_Amnt_NR.HasValue = True And value.HasValue = False Then
                    m_Amnt_NR = value
                    NotifyPropertyChanged("Amnt_NR")
                ElseIf value.HasValue = True AndAlso m_Amnt_NR.HasValue = True Then
                    ' Decimal equality is numeric, so assigning 1.00 over a stored 1.0 counts as
                    ' unchanged. The stored value keeps its old scale of 1.0 and no notification
                    ' is raised.
                    If value.Equals(m_Amnt_NR) = False Then
                        m_Amnt_NR = value
                        NotifyPropertyChanged("Amnt_NR")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' String setters treat Nothing and "" as one empty state. Switching between them is
        ''' neither stored nor notified, so a field loaded as "" stays "" when later set to Nothing.
        ''' </summary>
        Public Property Trans_Type() As String
            Get
                Return m_Trans_Type
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Trans_Type) = True Then
                    m_Trans_Type = value
                    NotifyPropertyChanged("Trans_Type")
                ElseIf String.IsNullOrEmpty(m_Trans_Type) = False And String.IsNullOrEmpty(value) = True Then
                    m_Trans_Type = value
                    NotifyPropertyChanged("Trans_Type")
                ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Trans_Type) = False Then
                    ' String Equals is ordinal and case-sensitive, so "house_chrg" replacing
                    ' "HOUSE_CHRG" is stored and notified. It then shows as "House Payment" in
                    ' Trans_Type_Friendly.
                    If value.Equals(m_Trans_Type) = False Then
                        m_Trans_Type = value
                        NotifyPropertyChanged("Trans_Type")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the nullable change-only pattern; equal decimal values of different scale count
        ''' as unchanged.
        ''' </summary>
        Public Property Reg_Num_NR() As Nullable(Of Decimal)
            Get
                If m_Reg_Num_NR.HasValue = False Then
                    Return Nothing
                Else
                    Return New Nullable(Of Decimal)(m_Reg_Num_NR.Value)
                End If
            End Get
            Set(ByVal value As Nullable(Of Decimal))
                If value.HasValue = True And m_Reg_Num_NR.HasValue = False Then
                    m_Reg_Num_NR = value
                    NotifyPropertyChanged("Reg_Num_NR")
                ElseIf m_Reg_Num_NR.HasValue = True And value.HasValue = False Then
                    m_Reg_Num_NR = value
                    NotifyPropertyChanged("Reg_Num_NR")
                ElseIf value.HasValue = True AndAlso m_Reg_Num_NR.HasValue = True Then
                    If value.Equals(m_Reg_Num_NR) = False Then
                        m_Reg_Num_NR = value
                        NotifyPropertyChanged("Reg_Num_NR")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the nullable change-only pattern used by Amnt_NR.
        ''' </summary>
        Public Property POS_Sale_NR() As Nullable(Of Decimal)
            Get
                If m_POS_Sale_NR.HasValue = False Then
                    Return Nothing
                Else
                    Return New Nullable(Of Decimal)(m_POS_Sale_NR.Value)
                End If
            End Get
            Set(ByVal value As Nullable(Of Decimal))
                If value.HasValue = True And m_POS_Sale_NR.HasValue = False Then
                    m_POS_Sale_NR = value
                    NotifyPropertyChanged("POS_Sale_NR")
                ElseIf m_POS_Sale_NR.HasValue = True And value.HasValue = False Then
                    m_POS_Sale_NR = value
                    NotifyPropertyChanged("POS_Sale_NR")
                ElseIf value.HasValue = True AndAlso m_POS_Sale_NR.HasValue = True Then
                    If value.Equals(m_POS_Sale_NR) = False Then
                        m_POS_Sale_NR = value
                        NotifyPropertyChanged("POS_Sale_NR")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the nullable change-only pattern used by Amnt_NR.
        ''' </summary>
        Public Property Store_ID() As Nullable(Of Decimal)
            Get
                If m_Store_ID.HasValue = False Then
                    Return Nothing
                Else
                    Return New Nullable(Of Decimal)(m_Store_ID.Value)
                End If
            End Get
            Set(ByVal value As Nullable(Of Decimal))
                If value.HasValue = True And m_Store_ID.HasValue = False Then
                    m_Store_ID = value
                    NotifyPropertyChanged("Store_ID")
                ElseIf m_Store_ID.HasValue = True And value.HasValue = False Then
                    m_Store_ID = value
                    NotifyPropertyChanged("Store_ID")
                ElseIf value.HasValue = True AndAlso m_Store_ID.HasValue = True Then
                    If value.Equals(m_Store_ID) = False Then
                        m_Store_ID = value
                        NotifyPropertyChanged("Store_ID")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the string pattern of Trans_Type: Nothing and "" are not told apart, and
        ''' comparison is case-sensitive.
        ''' </summary>
        Public Property Store_Name_TX() As String
            Get
                Return m_Store_Name_TX
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Store_Name_TX) = True Then
                    m_Store_Name_TX = value
                    NotifyPropertyChanged("Store_Name_TX")
                ElseIf String.IsNullOrEmpty(m_Store_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
                    m_Store_Name_TX = value
                    NotifyPropertyChanged("Store_Name_TX")
                ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Store_Name_TX) = False Then
                    If value.Equals(m_Store_Name_TX) = False Then
                        m_Store_Name_TX = value
                        NotifyPropertyChanged("Store_Name_TX")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the nullable change-only pattern used by Amnt_NR.
        ''' </summary>
        Public Property Cust_ID() As Nullable(Of Decimal)
            Get
                If m_Cust_ID.HasValue = False Then
                    Return Nothing
                Else
                    Return New Nullable(Of Decimal)(m_Cust_ID.Value)
                End If
            End Get
            Set(ByVal value As Nullable(Of Decimal))
                If value.HasValue = True And m_Cust_ID.HasValue = False Then
                    m_Cust_ID = value
                    NotifyPropertyChanged("Cust_ID")
                ElseIf m_Cust_ID.HasValue = True And value.HasValue = False Then
                    m_Cust_ID = value
                    NotifyPropertyChanged("Cust_ID")
                ElseIf value.HasValue = True AndAlso m_Cust_ID.HasValue = True Then
                    If value.Equals(m_Cust_ID) = False Then
                        m_Cust_ID = value
                        NotifyPropertyChanged("Cust_ID")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' Follows the string pattern of Trans_Type.
        ''' </summary>
        Public Property Customer_Name_TX() As String
            Get
                Return m_Customer_Name_TX
            End Get
            Set(ByVal value As String)
                If String.IsNullOrEmpty(value) = False And String.IsNullOrEmpty(m_Customer_Name_TX) = True Then
                    m_Customer_Name_TX = value
                    NotifyPropertyChanged("Customer_Name_TX")
                ElseIf String.IsNullOrEmpty(m_Customer_Name_TX) = False And String.IsNullOrEmpty(value) = True Then
                    m_Customer_Name_TX = value
                    NotifyPropertyChanged("Customer_Name_TX")
                ElseIf String.IsNullOrEmpty(value) = False AndAlso String.IsNullOrEmpty(m_Customer_Name_TX) = False Then
                    If value.Equals(m_Customer_Name_TX) = False Then
                        m_Customer_Name_TX = value
                        NotifyPropertyChanged("Customer_Name_TX")
                    End If
                End If
            End Set
        End Property

        ''' <summary>
        ''' The Original* properties return the raw Org* fields from the last acceptance. With
        ''' LoadDataFromDto(dto, False) they keep whatever was accepted before that load.
        ''' </summary>
        Public ReadOnly Property OriginalSale_DT() As Nullable(Of DateTime)
            Get
                Return m_OrgSale_DT
            End Get
        End Property
        Public ReadOnly Property OriginalAmnt_NR() As Nullable(Of Decimal)
            Get
                Return m_OrgAmnt_NR
            End Get
        End Property
        Public ReadOnly Property OriginalTrans_Type() As String
            Get
                Return m_OrgTrans_Type
            End Get
        End Property
        Public ReadOnly Property OriginalReg_Num_NR() As Nullable(Of Decimal)
            Get
                Return m_OrgReg_Num_NR
            End Get
        End Property
        Public ReadOnly Property OriginalPOS_Sale_NR() As Nullable(Of Decimal)
            Get
                Return m_OrgPOS_Sale_NR
            End Get
        End Property
        Public ReadOnly Property OriginalStore_ID() As Nullable(Of Decimal)
            Get
                Return m_OrgStore_ID
            End Get
        End Property
        Public ReadOnly Property OriginalStore_Name_TX() As String
            Get
                Return m_OrgStore_Name_TX
            End Get
        End Property
        Public ReadOnly Property OriginalCust_ID() As Nullable(Of Decimal)
            Get
                Return m_OrgCust_ID
            End Get
        End Property
        Public ReadOnly Property OriginalCustomer_Name_TX() As String
            Get
                Return m_OrgCustomer_Name_TX
            End Get
        End Property


        ''' <summary>
        ''' The row has no key of its own, so PkId is Nothing for every instance.
        ''' </summary>
        Public Overrides ReadOnly Property PkId As Object
            Get
                Return Nothing
        End Get
        End Property

        ''' <summary>
        ''' Loads and accepts in one step, the usual path for rows read from the data layer.
        ''' </summary>
        Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_HouseChargesAndPymtsReport)
            LoadDataFromDto(dto, True)
        End Sub
        ''' <summary>
        ''' The dto must not be Nothing, because it is dereferenced right after being stored. The
        ''' fields go through the setters, so their change-only and empty-string rules apply to
        ''' loaded values too.
        ''' </summary>
        Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_HouseChargesAndPymtsReport, ByVal Accept As Boolean)
            StartDataLoad()
            m_Dto = dto
            Me.DtoGUID = dto.DtoGUID
            Me.IsDeleted = dto.IsDeleted
	        ' Each setter notifies only for fields that differ from what the row already held.
	        ' Loading into a fresh row notifies only for fields that arrive non-empty.
	        Sale_DT = dto.Sale_DT
	        Amnt_NR = dto.Amnt_NR
	        Trans_Type = dto.Trans_Type
	        Reg_Num_NR = dto.Reg_Num_NR
	        POS_Sale_NR = dto.POS_Sale_NR
	        Store_ID = dto.Store_ID
	        Store_Name_TX = dto.Store_Name_TX
	        Cust_ID = dto.Cust_ID
	        Customer_Name_TX = dto.Customer_Name_TX

            ' EndDataLoad runs before acceptance, so the Org* values are taken from the fully
            ' loaded row rather than a partly filled one.
            EndDataLoad()
            ' With Accept False the loaded values remain pending, and the Original* properties
            ' keep their earlier values for comparison.
            If Accept = True Then
                AcceptChanges()
            End If
            ' Child DTOs are loaded last, after this row's own fields are set and any acceptance
            ' has run.
            LoadDataInChildDtos()
        End Sub

        ''' <summary>
        ''' Builds a new DTO on every call from the current values, not the Original* ones. The
        ''' previous m_Dto is discarded.
        ''' </summary>
        Public Function GetDto() As dtoV_HouseChargesAndPymtsReport
            m_Dto = New dtoV_HouseChargesAndPymtsReport()
            m_Dto.DtoGUID = Me.DtoGUID
            m_Dto.IsDeleted = Me.IsDeleted
            ' IsInserted takes precedence. A row that is both inserted and changed goes out with
            ' only IsInserted set, and HasChanges keeps the DTO's default.
            If Me.IsInserted = True Then
                m_Dto.IsInserted = True
            ElseIf Me.HasChanges = True Then
                m_Dto.HasChanges = True
            End If
            m_Dto.Sale_DT = Me.Sale_DT
            m_Dto.Amnt_NR = Me.Amnt_NR
            m_Dto.Trans_Type = Me.Trans_Type
            m_Dto.Reg_Num_NR = Me.Reg_Num_NR
            m_Dto.POS_Sale_NR = Me.POS_Sale_NR
            m_Dto.Store_ID = Me.Store_ID
            m_Dto.Store_Name_TX = Me.Store_Name_TX
            m_Dto.Cust_ID = Me.Cust_ID
            m_Dto.Customer_Name_TX = Me.Customer_Name_TX

            ' Child DTOs are gathered after this row's fields are copied and just before the DTO
            ' is returned.
            GetChildDtos()
            Return m_Dto
        End Function

       ''' <summary>
       ''' The clone gets a new DtoGUID, so it is not linked to the source's transfer object. It is
       ''' built through the parameterless constructor and the property setters, so LoadNew runs and
       ''' notifications fire on the clone. ParentList, IsDeleted and the Old* and Org* fields are
       ''' not copied, so the clone's Original* values are Nothing until it accepts changes.
       ''' </summary>
       public function GetClone() as V_HouseChargesAndPymtsReport
            return New V_HouseChargesAndPymtsReport() With {
	        .DtoGUID =   Guid.NewGuid(),
	        .Sale_DT =   Sale_DT,
	        .Amnt_NR =   Amnt_NR,
	        .Trans_Type =   Trans_Type,
	        .Reg_Num_NR =   Reg_Num_NR,
	        .POS_Sale_NR =   POS_Sale_NR,
	        .Store_ID =   Store_ID,
	        .Store_Name_TX =   Store_Name_TX,
	        .Cust_ID =   Cust_ID,
	        .Customer_Name_TX =   Customer_Name_TX
        }
       end function
End Class
