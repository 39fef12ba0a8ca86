' Holds one sales-tax report row (sale date, store, register, sale number, sales amounts, tax,
' discounts and EBT total) as an editable business object that keeps three copies of every field.
' The working values live in the plain m_ fields. A snapshot taken by BeginEdit lets CancelEdit
' roll them back. A baseline set by AcceptChanges is exposed read-only through the Original
' properties. Data comes in through LoadDataFromDto, which pushes each dto value through the
' change-aware property setters and then accepts them, and goes out through GetDto or GetClone.
' Call BeginEdit before changing values if CancelEdit is to restore them.
Imports System.Xml.Serialization
Imports GalriVik



Imports FileHelpers
Imports PosCommon


''' <summary>
''' Getters hand back the stored value unchanged. Setters store a value and raise
''' NotifyPropertyChanged only when it really differs, so bound listeners hear nothing for repeated
''' assignments of the same value.
''' </summary>
Public Class V_SalesTaxReport : Inherits BaseBizDataObject


    ''' <summary>
    ''' Identifies this object in its dto exchange; it is copied to and from the dto, and GetClone
    ''' gives each clone a brand new one.
    ''' </summary>
    Private m_DtoGUID As Guid
	''' <summary>
	''' Reassigned by LoadDataFromDto to the dto passed in, and replaced by a new dto on every
	''' GetDto call.
	''' </summary>
	Private m_Dto As dtoV_SalesTaxReport

    ''' <summary>
    ''' Working values: what the public properties read and write.
    ''' </summary>
    Private m_Sale_DT As DateTime?
    Private m_Store_ID As Decimal?
    Private m_Store_Name_TX As String
    Private m_Reg_Num_NR As Decimal?
    Private m_POS_Sale_NR As Decimal?
    Private m_Activ_YN As String
    Private m_Sale_ID As Decimal?
    Private m_Gross_Sales As Decimal?
    Private m_Taxable_Sales As Decimal?
    Private m_Tax As Decimal?
    Private m_MfgDisc As Decimal?
    Private m_TaxableMfgDisc As Decimal?
    Private m_EbtTotal As Decimal?
    Private m_Non_Taxable_Sales As Decimal?

	''' <summary>
	''' Snapshot filled by BeginEdit and copied back by CancelEdit; it stays Nothing until the first
	''' BeginEdit.
	''' </summary>
	Private m_OldSale_DT As DateTime?
    Private m_OldStore_ID As Decimal?
    Private m_OldStore_Name_TX As String
    Private m_OldReg_Num_NR As Decimal?
    Private m_OldPOS_Sale_NR As Decimal?
    Private m_OldActiv_YN As String
    Private m_OldSale_ID As Decimal?
    Private m_OldGross_Sales As Decimal?
    Private m_OldTaxable_Sales As Decimal?
    Private m_OldTax As Decimal?
    Private m_OldMfgDisc As Decimal?
    Private m_OldTaxableMfgDisc As Decimal?
    Private m_OldEbtTotal As Decimal?
    Private m_OldNon_Taxable_Sales As Decimal?


	''' <summary>
	''' Baseline filled only by AcceptChanges and read by the Original properties; it stays Nothing
	''' until the first accept.
	''' </summary>
	Private m_OrgSale_DT As DateTime?
    Private m_OrgStore_ID As Decimal?
    Private m_OrgStore_Name_TX As String
    Private m_OrgReg_Num_NR As Decimal?
    Private m_OrgPOS_Sale_NR As Decimal?
    Private m_OrgActiv_YN As String
    Private m_OrgSale_ID As Decimal?
    Private m_OrgGross_Sales As Decimal?
    Private m_OrgTaxable_Sales As Decimal?
    Private m_OrgTax As Decimal?
    Private m_OrgMfgDisc As Decimal?
    Private m_OrgTaxableMfgDisc As Decimal?
    Private m_OrgEbtTotal As Decimal?
    Private m_OrgNon_Taxable_Sales As Decimal?


    ''' <summary>
    ''' Friend so that code in the same assembly can set it directly as well as through ParentList;
    ''' CancelEdit uses it to drop a new, cancelled row from its list.
    ''' </summary>
    Friend m_ParentList As V_SalesTaxReportCollection


	'Basic constructor (no arg) creates new with changes (inserted/Edit state)
	Public Sub New()
        ' The typed constructor below does not call this. Only objects made with New() go through
        ' LoadNew.
        LoadNew()
    End Sub


    'Constructor that copies passed in values performs like a SetData("") method.
	'Might as well add in a type-in constructor.
    Public Sub New(ByVal nSale_DT As DateTime?, ByVal nStore_ID As Decimal?, ByVal nStore_Name_TX As String, ByVal nReg_Num_NR As Decimal?, ByVal nPOS_Sale_NR As Decimal?, ByVal nActiv_YN As String, ByVal nSale_ID As Decimal?, ByVal nGross_Sales As Decimal?, ByVal nTaxable_Sales As Decimal?, ByVal nTax As Decimal?, ByVal nMfgDisc As Decimal?, ByVal nTaxableMfgDisc As Decimal?, ByVal nEbtTotal As Decimal?, ByVal nNon_Taxable_Sales As Decimal?)
        ' Fields are written directly, bypassing the setters, so no change notification fires and
        ' the Old and Org copies stay Nothing until BeginEdit or AcceptChanges runs.
        m_Sale_DT = nSale_DT
        m_Store_ID = nStore_ID
        m_Store_Name_TX = nStore_Name_TX
        m_Reg_Num_NR = nReg_Num_NR
        m_POS_Sale_NR = nPOS_Sale_NR
        m_Activ_YN = nActiv_YN
        m_Sale_ID = nSale_ID
        m_Gross_Sales = nGross_Sales
        m_Taxable_Sales = nTaxable_Sales
        m_Tax = nTax
        m_MfgDisc = nMfgDisc
        m_TaxableMfgDisc = nTaxableMfgDisc
        m_EbtTotal = nEbtTotal
        m_Non_Taxable_Sales = nNon_Taxable_Sales

    End Sub
    ''' <summary>
    ''' Plain accessor over m_ParentList with no checks; assigning Nothing turns off the list
    ''' removal in CancelEdit.
    ''' </summary>
    Public Property ParentList() As V_SalesTaxReportCollection
        Get
            Return m_ParentList

        End Get
        Set(value As V_SalesTaxReportCollection)
            m_ParentList = value
        End Set
    End Property


	''' <summary>
	''' Makes the current values the new baseline, so afterwards each Original property equals its
	''' working property.
	''' </summary>
	Public Overrides Sub AcceptChanges()

        ' The baseline is copied before the base class runs its own accept step, so the Org fields
        ' are already current when that step runs.
        m_OrgSale_DT = m_Sale_DT
        m_OrgStore_ID = m_Store_ID
        m_OrgStore_Name_TX = m_Store_Name_TX
        m_OrgReg_Num_NR = m_Reg_Num_NR
        m_OrgPOS_Sale_NR = m_POS_Sale_NR
        m_OrgActiv_YN = m_Activ_YN
        m_OrgSale_ID = m_Sale_ID
        m_OrgGross_Sales = m_Gross_Sales
        m_OrgTaxable_Sales = m_Taxable_Sales
        m_OrgTax = m_Tax
        m_OrgMfgDisc = m_MfgDisc
        m_OrgTaxableMfgDisc = m_TaxableMfgDisc
        m_OrgEbtTotal = m_EbtTotal
        m_OrgNon_Taxable_Sales = m_Non_Taxable_Sales


		MyBase.AcceptChanges()

    End Sub


    ''' <summary>
    ''' Starts an edit session by snapshotting the working values so CancelEdit can restore them.
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' The snapshot is taken only when no edit is in progress. A second BeginEdit call keeps
        ' the first snapshot, so CancelEdit returns to the state before the outermost edit, not
        ' the latest call.
        If m_Editing = False Then
            m_OldSale_DT = m_Sale_DT
            m_OldStore_ID = m_Store_ID
            m_OldStore_Name_TX = m_Store_Name_TX
            m_OldReg_Num_NR = m_Reg_Num_NR
            m_OldPOS_Sale_NR = m_POS_Sale_NR
            m_OldActiv_YN = m_Activ_YN
            m_OldSale_ID = m_Sale_ID
            m_OldGross_Sales = m_Gross_Sales
            m_OldTaxable_Sales = m_Taxable_Sales
            m_OldTax = m_Tax
            m_OldMfgDisc = m_MfgDisc
            m_OldTaxableMfgDisc = m_TaxableMfgDisc
            m_OldEbtTotal = m_EbtTotal
            m_OldNon_Taxable_Sales = m_Non_Taxable_Sales


		End If
		m_Editing = True

	End Sub


    ''' <summary>
    ''' Rolls back to the BeginEdit snapshot and ends the edit session.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        ' With no edit in progress the values are left as they are; restoring then would write the
        ' stale or Nothing snapshot over them.
        If m_Editing Then

            m_Sale_DT = m_OldSale_DT
            m_Store_ID = m_OldStore_ID
            m_Store_Name_TX = m_OldStore_Name_TX
            m_Reg_Num_NR = m_OldReg_Num_NR
            m_POS_Sale_NR = m_OldPOS_Sale_NR
            m_Activ_YN = m_OldActiv_YN
            m_Sale_ID = m_OldSale_ID
            m_Gross_Sales = m_OldGross_Sales
            m_Taxable_Sales = m_OldTaxable_Sales
            m_Tax = m_OldTax
            m_MfgDisc = m_OldMfgDisc
            m_TaxableMfgDisc = m_OldTaxableMfgDisc
            m_EbtTotal = m_OldEbtTotal
            m_Non_Taxable_Sales = m_OldNon_Taxable_Sales

        End If
        ' This check does not depend on m_Editing, so cancelling a new object that sits in a list
        ' always removes it from that list, even when no edit was begun.
        If m_NewObject = True And m_ParentList IsNot Nothing Then
            m_ParentList.Remove(Me)
        End If
        ' Cleared last, so the next BeginEdit takes a fresh snapshot.
        m_Editing = False

    End Sub

    ''' <summary>
    ''' Plain accessor with no change notification, unlike the data properties.
    ''' </summary>
    Public Property DtoGUID() As Guid
        Get
            Return m_DtoGUID

        End Get
        Set(ByVal value As Guid)
            m_DtoGUID = value

        End Set
    End Property


#Region "Public Properties"


    ''' <summary>
    ''' The getter's two branches give the same result, because Value is widened back to a nullable.
    ''' </summary>
    Public Property Sale_DT() As DateTime?
        Get
            If m_Sale_DT Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_DT.Value
            End If
        End Get

        Set(ByVal value As DateTime?)
            ' The three branches cover Nothing to value, value to Nothing, and value to a
            ' different value; Nothing to Nothing and equal values fall through with no assignment
            ' and no event. For example, 10:00 to 10:00 does nothing, while 10:00 to Nothing
            ' stores Nothing and notifies.
            If value.HasValue And m_Sale_DT.HasValue = False Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf m_Sale_DT.HasValue And value.HasValue = False Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            ElseIf value.HasValue AndAlso m_Sale_DT.HasValue AndAlso Not value.Equals(m_Sale_DT) Then
                m_Sale_DT = value
                NotifyPropertyChanged("Sale_DT")
            End If

        End Set
    End Property


	''' <summary>
	''' The same three-way change test is used by every Decimal? property below. The last branch
	''' uses Nullable Equals, so 5.0 and 5.00 compare equal and raise no event.
	''' </summary>
	Public Property Store_ID() As Decimal?
        Get
            If m_Store_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Store_ID
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_Store_ID.HasValue = False Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf m_Store_ID.HasValue And value.HasValue = False Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")
            ElseIf value.HasValue AndAlso m_Store_ID.HasValue AndAlso Not value.Equals(m_Store_ID) Then
                m_Store_ID = value
                NotifyPropertyChanged("Store_ID")

            End If

        End Set
    End Property


	''' <summary>
	''' The string properties treat Nothing and "" as one empty state.
	''' </summary>
	Public Property Store_Name_TX() As String
        Get
            Return m_Store_Name_TX

        End Get

        Set(ByVal value As String)
            ' Because empty counts as unchanged, assigning "" while the field is Nothing stores
            ' nothing, and the field stays Nothing. Going from "A" to "" does store "" and notify,
            ' and the final branch is an ordinal, case-sensitive comparison, so "a" to "A" counts
            ' as a change.
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Store_Name_TX) Then
                m_Store_Name_TX = value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(m_Store_Name_TX) And String.IsNullOrEmpty(value) Then
                m_Store_Name_TX = value
                NotifyPropertyChanged("Store_Name_TX")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Store_Name_TX) AndAlso Not value.Equals(m_Store_Name_TX) Then
                m_Store_Name_TX = value
                NotifyPropertyChanged("Store_Name_TX")

            End If

        End Set
    End Property


	Public Property Reg_Num_NR() As Decimal?
        Get
            If m_Reg_Num_NR Is Nothing Then
                Return Nothing
            Else
                Return m_Reg_Num_NR
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_Reg_Num_NR.HasValue = False Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf m_Reg_Num_NR.HasValue And value.HasValue = False Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")
            ElseIf value.HasValue AndAlso m_Reg_Num_NR.HasValue AndAlso Not value.Equals(m_Reg_Num_NR) Then
                m_Reg_Num_NR = value
                NotifyPropertyChanged("Reg_Num_NR")

            End If

        End Set
    End Property


	Public Property POS_Sale_NR() As Decimal?
        Get
            If m_POS_Sale_NR Is Nothing Then
                Return Nothing
            Else
                Return m_POS_Sale_NR
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_POS_Sale_NR.HasValue = False Then
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf m_POS_Sale_NR.HasValue And value.HasValue = False Then
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")
            ElseIf value.HasValue AndAlso m_POS_Sale_NR.HasValue AndAlso Not value.Equals(m_POS_Sale_NR) Then
                m_POS_Sale_NR = value
                NotifyPropertyChanged("POS_Sale_NR")

            End If

        End Set
    End Property


	''' <summary>
	''' Same empty-equals-Nothing rule as Store_Name_TX.
	''' </summary>
	Public Property Activ_YN() As String
        Get
            Return m_Activ_YN

        End Get

        Set(ByVal value As String)
            If Not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(value) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")
            ElseIf Not String.IsNullOrEmpty(value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Not value.Equals(m_Activ_YN) Then
                m_Activ_YN = value
                NotifyPropertyChanged("Activ_YN")

            End If

        End Set
    End Property


	''' <summary>
	''' Same three-way change test as Store_ID.
	''' </summary>
	Public Property Sale_ID() As Decimal?
        Get
            If m_Sale_ID Is Nothing Then
                Return Nothing
            Else
                Return m_Sale_ID
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_Sale_ID.HasValue = False Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf m_Sale_ID.HasValue And value.HasValue = False Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")
            ElseIf value.HasValue AndAlso m_Sale_ID.HasValue AndAlso Not value.Equals(m_Sale_ID) Then
                m_Sale_ID = value
                NotifyPropertyChanged("Sale_ID")

            End If

        End Set
    End Property


	Public Property Gross_Sales() As Decimal?
        Get
            If m_Gross_Sales Is Nothing Then
                Return Nothing
            Else
                Return m_Gross_Sales
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_Gross_Sales.HasValue = False Then
                m_Gross_Sales = value
                NotifyPropertyChanged("Gross_Sales")
            ElseIf m_Gross_Sales.HasValue And value.HasValue = False Then
                m_Gross_Sales = value
                NotifyPropertyChanged("Gross_Sales")
            ElseIf value.HasValue AndAlso m_Gross_Sales.HasValue AndAlso Not value.Equals(m_Gross_Sales) Then
                m_Gross_Sales = value
                NotifyPropertyChanged("Gross_Sales")

            End If

        End Set
    End Property


	Public Property Taxable_Sales() As Decimal?
        Get
            If m_Taxable_Sales Is Nothing Then
                Return Nothing
            Else
                Return m_Taxable_Sales
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_Taxable_Sales.HasValue = False Then
                m_Taxable_Sales = value
                NotifyPropertyChanged("Taxable_Sales")
            ElseIf m_Taxable_Sales.HasValue And value.HasValue = False Then
                m_Taxable_Sales = value
                NotifyPropertyChanged("Taxable_Sales")
            ElseIf value.HasValue AndAlso m_Taxable_Sales.HasValue AndAlso Not value.Equals(m_Taxable_Sales) Then
                m_Taxable_Sales = value
                NotifyPropertyChanged("Taxable_Sales")

            End If

        End Set
    End Property


	''' <summary>
	''' Same three-way change test as Store_ID.
	''' </summary>
	Public Property Tax() As Decimal?
        Get
            If m_Tax Is Nothing Then
                Return Nothing
            Else
                Return m_Tax
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_Tax.HasValue = False Then
                m_Tax = value
                NotifyPropertyChanged("Tax")
            ElseIf m_Tax.HasValue And value.HasValue = False Then
                m_Tax = value
                NotifyPropertyChanged("Tax")
            ElseIf value.HasValue AndAlso m_Tax.HasValue AndAlso Not value.Equals(m_Tax) Then
                m_Tax = value
                NotifyPropertyChanged("Tax")

            End If

        End Set
    End Property


	Public Property MfgDisc() As Decimal?
        Get
            If m_MfgDisc Is Nothing Then
                Return Nothing
            Else
                Return m_MfgDisc
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_MfgDisc.HasValue = False Then
                m_MfgDisc = value
                NotifyPropertyChanged("MfgDisc")
            ElseIf m_MfgDisc.HasValue And value.HasValue = False Then
                m_MfgDisc = value
                NotifyPropertyChanged("MfgDisc")
            ElseIf value.HasValue AndAlso m_MfgDisc.HasValue AndAlso Not value.Equals(m_MfgDisc) Then
                m_MfgDisc = value
                NotifyPropertyChanged("MfgDisc")

            End If

        End Set
    End Property


	Public Property TaxableMfgDisc() As Decimal?
        Get
            If m_TaxableMfgDisc Is Nothing Then
                Return Nothing
            Else
                Return m_TaxableMfgDisc
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_TaxableMfgDisc.HasValue = False Then
                m_TaxableMfgDisc = value
                NotifyPropertyChanged("TaxableMfgDisc")
            ElseIf m_TaxableMfgDisc.HasValue And value.HasValue = False Then
                m_TaxableMfgDisc = value
                NotifyPropertyChanged("TaxableMfgDisc")
            ElseIf value.HasValue AndAlso m_TaxableMfgDisc.HasValue AndAlso Not value.Equals(m_TaxableMfgDisc) Then
                m_TaxableMfgDisc = value
                NotifyPropertyChanged("TaxableMfgDisc")

            End If

        End Set
    End Property


	''' <summary>
	''' Same three-way change test as Store_ID.
	''' </summary>
	Public Property EbtTotal() As Decimal?
        Get
            If m_EbtTotal Is Nothing Then
                Return Nothing
            Else
                Return m_EbtTotal
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_EbtTotal.HasValue = False Then
                m_EbtTotal = value
                NotifyPropertyChanged("EbtTotal")
            ElseIf m_EbtTotal.HasValue And value.HasValue = False Then
                m_EbtTotal = value
                NotifyPropertyChanged("EbtTotal")
            ElseIf value.HasValue AndAlso m_EbtTotal.HasValue AndAlso Not value.Equals(m_EbtTotal) Then
                m_EbtTotal = value
                NotifyPropertyChanged("EbtTotal")

            End If

        End Set
    End Property


	Public Property Non_Taxable_Sales() As Decimal?
        Get
            If m_Non_Taxable_Sales Is Nothing Then
                Return Nothing
            Else
                Return m_Non_Taxable_Sales
            End If

        End Get

        Set(ByVal value As Decimal?)
            If value.HasValue And m_Non_Taxable_Sales.HasValue = False Then
                m_Non_Taxable_Sales = value
                NotifyPropertyChanged("Non_Taxable_Sales")
            ElseIf m_Non_Taxable_Sales.HasValue And value.HasValue = False Then
                m_Non_Taxable_Sales = value
                NotifyPropertyChanged("Non_Taxable_Sales")
            ElseIf value.HasValue AndAlso m_Non_Taxable_Sales.HasValue AndAlso Not value.Equals(m_Non_Taxable_Sales) Then
                m_Non_Taxable_Sales = value
                NotifyPropertyChanged("Non_Taxable_Sales")

            End If

        End Set
    End Property


#End Region

#Region "Logical Properties"


    ''' <summary>
    ''' The Original properties report the last accepted baseline, not the BeginEdit snapshot; they
    ''' are Nothing for an object that has never been accepted.
    ''' </summary>
    Public ReadOnly Property OriginalSale_DT() As DateTime?
        Get
            Return m_OrgSale_DT
        End Get

    End Property


    Public ReadOnly Property OriginalStore_ID() As Decimal?
        Get
            Return m_OrgStore_ID
        End Get

    End Property


    Public ReadOnly Property OriginalStore_Name_TX() As String
        Get
            Return m_OrgStore_Name_TX
        End Get

    End Property


    Public ReadOnly Property OriginalReg_Num_NR() As Decimal?
        Get
            Return m_OrgReg_Num_NR
        End Get

    End Property


    Public ReadOnly Property OriginalPOS_Sale_NR() As Decimal?
        Get
            Return m_OrgPOS_Sale_NR
        End Get

    End Property


    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get

    End Property


    Public ReadOnly Property OriginalSale_ID() As Decimal?
        Get
            Return m_OrgSale_ID
        End Get

    End Property


    Public ReadOnly Property OriginalGross_Sales() As Decimal?
        Get
            Return m_OrgGross_Sales
        End Get

    End Property


    Public ReadOnly Property OriginalTaxable_Sales() As Decimal?
        Get
            Return m_OrgTaxable_Sales
        End Get

    End Property


    Public ReadOnly Property OriginalTax() As Decimal?
        Get
            Return m_OrgTax
        End Get

    End Property


    Public ReadOnly Property OriginalMfgDisc() As Decimal?
        Get
            Return m_OrgMfgDisc
        End Get

    End Property


    Public ReadOnly Property OriginalTaxableMfgDisc() As Decimal?
        Get
            Return m_OrgTaxableMfgDisc
        End Get

    End Property


    Public ReadOnly Property OriginalEbtTotal() As Decimal?
        Get
            Return m_OrgEbtTotal
        End Get

    End Property


    Public ReadOnly Property OriginalNon_Taxable_Sales() As Decimal?
        Get
            Return m_OrgNon_Taxable_Sales
        End Get

    End Property


    ''' <summary>
    ''' Always Nothing: this row exposes no primary key.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            Return Nothing

        End Get

    End Property
#End Region


#Region "DTO Functions"

	''' <summary>
	''' Shorthand that loads and accepts in one step, so the loaded values become the baseline.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_SalesTaxReport)
		LoadDataFromDto(dto, True)

	End Sub


    'we might never do an update anymore.
	Public Sub LoadDataFromDto(ByVal dto As dtoV_SalesTaxReport, ByVal Accept As Boolean)
		' The load is wrapped between StartDataLoad and EndDataLoad, and the values still pass
		' through the change-aware setters, so a field equal to its current value is not
		' reassigned.
		Me.StartDataLoad()

		'parent id not saved in this object
		'userId not saved in this object.

		m_Dto = dto
		' The identity and deleted flag are taken from the dto before any data value.
		Me.DtoGUID = dto.DtoGUID
		Me.IsDeleted = dto.IsDeleted

		' A dto value of "" for a string field that is now Nothing leaves it Nothing, per the
		' setter rule.
		Me.Sale_DT = dto.Sale_DT
		Me.Store_ID = dto.Store_ID
		Me.Store_Name_TX = dto.Store_Name_TX
		Me.Reg_Num_NR = dto.Reg_Num_NR
		Me.POS_Sale_NR = dto.POS_Sale_NR
		Me.Activ_YN = dto.Activ_YN
		Me.Sale_ID = dto.Sale_ID
		Me.Gross_Sales = dto.Gross_Sales
		Me.Taxable_Sales = dto.Taxable_Sales
        Me.Tax = dto.Tax
        Me.MfgDisc = dto.MfgDisc
        Me.TaxableMfgDisc = dto.TaxableMfgDisc
        Me.EbtTotal = dto.EbtTotal
        Me.Non_Taxable_Sales = dto.Non_Taxable_Sales

		Me.EndDataLoad()
        ' Accept = False keeps the previous baseline, so the Original properties can still be
        ' compared with the newly loaded values.
        If Accept = True Then
            Me.AcceptChanges()
        End If
        ' Runs after accepting, whatever Accept is.
        Me.LoadDataInChildDtos()

    End Sub

    ''' <summary>
    ''' Builds a new dto from the current values and the object's state flags.
    ''' </summary>
    Public Function GetDto() As dtoV_SalesTaxReport

        ' A new dto is made on each call instead of reusing the loaded one, so a dto returned
        ' earlier is not changed by later calls.
        m_Dto = New dtoV_SalesTaxReport

        m_Dto.DtoGUID = Me.DtoGUID
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes priority: a new row that has also been edited is sent with IsInserted
        ' only and HasChanges left unset. IsDeleted is copied in every case.
        If Me.IsInserted Then
            m_Dto.IsInserted = True
        ElseIf Me.HasChanges Then
            m_Dto.HasChanges = True
        End If
        m_Dto.Sale_DT = Me.Sale_DT
        m_Dto.Store_ID = Me.Store_ID
        m_Dto.Store_Name_TX = Me.Store_Name_TX
        m_Dto.Reg_Num_NR = Me.Reg_Num_NR
        m_Dto.POS_Sale_NR = Me.POS_Sale_NR
        m_Dto.Activ_YN = Me.Activ_YN
        m_Dto.Sale_ID = Me.Sale_ID
        m_Dto.Gross_Sales = Me.Gross_Sales
        m_Dto.Taxable_Sales = Me.Taxable_Sales
        m_Dto.Tax = Me.Tax
        m_Dto.MfgDisc = Me.MfgDisc
        m_Dto.TaxableMfgDisc = Me.TaxableMfgDisc
        m_Dto.EbtTotal = Me.EbtTotal
        m_Dto.Non_Taxable_Sales = Me.Non_Taxable_Sales
        ' Called after every field is filled.
        Me.GetChildDtos()

        Return m_Dto

    End Function

    ''' <summary>
    ''' Makes a new, independent row with the same data values.
    ''' </summary>
    Public Function GetClone() As V_SalesTaxReport
        ' The no-argument constructor is used, so the clone goes through LoadNew like any new
        ' object.
        Dim clone As V_SalesTaxReport = New V_SalesTaxReport()
        ' A fresh GUID keeps the clone's dto from sharing the source's identity.
        clone.DtoGUID = Guid.NewGuid()
        ' Only the working values are copied through the setters; the deleted flag, parent list,
        ' BeginEdit snapshot and accepted baseline are not.
        clone.Sale_DT = Me.Sale_DT
        clone.Store_ID = Me.Store_ID
        clone.Store_Name_TX = Me.Store_Name_TX
        clone.Reg_Num_NR = Me.Reg_Num_NR
        clone.POS_Sale_NR = Me.POS_Sale_NR
        clone.Activ_YN = Me.Activ_YN
        clone.Sale_ID = Me.Sale_ID
        clone.Gross_Sales = Me.Gross_Sales
        clone.Taxable_Sales = Me.Taxable_Sales
        clone.Tax = Me.Tax
        clone.MfgDisc = Me.MfgDisc
        clone.TaxableMfgDisc = Me.TaxableMfgDisc
        clone.EbtTotal = Me.EbtTotal
        clone.Non_Taxable_Sales = Me.Non_Taxable_Sales
        ' The clone is not placed in any list; the caller must add it to a collection if needed.
        Return clone

    End Function
#End Region

End Class
