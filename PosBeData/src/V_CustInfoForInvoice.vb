' Holds one record of ID, address, card, phone, note and Y/N flag fields as a bindable object
' derived from GalriVik.BaseBizDataObject. Values arrive through the constructors or
' LoadDataFromDto, which pushes a PosCommon dto through the property setters between StartDataLoad
' and EndDataLoad and can then accept them. Each field has three copies: the current value, an
' edit snapshot that BeginEdit takes and CancelEdit restores, and an accepted baseline that
' AcceptChanges sets and the Original* properties expose. GetDto builds a new dto from the current
' values plus insert and change flags. GetClone copies the values into a new object that has its
' own GUID.
Imports System
Imports System.Collections.Generic

Partial public Class V_CustInfoForInvoice
      Inherits GalriVik.BaseBizDataObject

      ''' <summary>
      ''' Identifies the dto this object maps to. LoadDataFromDto takes it from the incoming dto,
      ''' GetDto writes it back, and GetClone replaces it with a fresh Guid.
      ''' </summary>
      Private m_DtoGUID As System.Guid
      ''' <summary>
      ''' Holds the dto most recently loaded or built. GetDto assigns a new instance on every call,
      ''' so dtos it returned earlier are not modified by later calls.
      ''' </summary>
      Private m_Dto As PosCommon.dtoV_CustInfoForInvoice
      
      ''' <summary>
      ''' Current values, read and written by the public properties below.
      ''' </summary>
      Private m_Cust_ID As Nullable (of Decimal)
      Private m_Address_ID As Nullable (of Decimal)
      Private m_Address_TX As String
      Private m_Cust_Card_ID As Nullable (of Decimal)
      Private m_Card_TX As String
      Private m_Card_Name_TX As String
      Private m_Home_Phone_TX As String
      Private m_Fax_Phone_TX As String
      Private m_Cell_Phone_TX As String
      Private m_Notes_TX As String
      Private m_Tax_Exempt_YN As String
      Private m_Display_Note_YN As String

      ''' <summary>
      ''' Edit snapshot. Only BeginEdit writes it and only CancelEdit reads it back.
      ''' </summary>
      Private m_OldCust_ID As Nullable (Of Decimal)
      Private m_OldAddress_ID As Nullable (Of Decimal)
      Private m_OldAddress_TX As String
      Private m_OldCust_Card_ID As Nullable (Of Decimal)
      Private m_OldCard_TX As String
      Private m_OldCard_Name_TX As String
      Private m_OldHome_Phone_TX As String
      Private m_OldFax_Phone_TX As String
      Private m_OldCell_Phone_TX As String
      Private m_OldNotes_TX As String
      Private m_OldTax_Exempt_YN As String
      Private m_OldDisplay_Note_YN As String

      ''' <summary>
      ''' Accepted baseline. Only AcceptChanges writes it, and the Original* properties read it. It
      ''' stays Nothing until the first AcceptChanges.
      ''' </summary>
      Private m_OrgCust_ID As Nullable (Of Decimal)
      Private m_OrgAddress_ID As Nullable (Of Decimal)
      Private m_OrgAddress_TX As String
      Private m_OrgCust_Card_ID As Nullable (Of Decimal)
      Private m_OrgCard_TX As String
      Private m_OrgCard_Name_TX As String
      Private m_OrgHome_Phone_TX As String
      Private m_OrgFax_Phone_TX As String
      Private m_OrgCell_Phone_TX As String
      Private m_OrgNotes_TX As String
      Private m_OrgTax_Exempt_YN As String
      Private m_OrgDisplay_Note_YN As String

      ''' <summary>
      ''' Friend, so the collection can set it directly. CancelEdit uses it to remove a new object
      ''' from its list.
      ''' </summary>
      friend m_ParentList As V_CustInfoForInvoiceCollection

      ''' <summary>
      ''' GetClone also uses this constructor, so clones get the same LoadNew initialisation.
      ''' </summary>
      public Sub New()
         MyBase.New()
         LoadNew()
      End Sub

      ''' <summary>
      ''' Assigns the fields directly, so no NotifyPropertyChanged is raised, LoadNew is not called,
      ''' and the Org* and Old* copies stay Nothing until AcceptChanges or BeginEdit runs.
      ''' </summary>
      public Sub New( nCust_ID As Nullable (of Decimal),  nAddress_ID As Nullable (of Decimal),  nAddress_TX As String,  nCust_Card_ID As Nullable (of Decimal),  nCard_TX As String,  nCard_Name_TX As String,  nHome_Phone_TX As String,  nFax_Phone_TX As String,  nCell_Phone_TX As String,  nNotes_TX As String,  nTax_Exempt_YN As String,  nDisplay_Note_YN As String)
         MyBase.New()
         m_Cust_ID = nCust_ID
         m_Address_ID = nAddress_ID
         m_Address_TX = nAddress_TX
         m_Cust_Card_ID = nCust_Card_ID
         m_Card_TX = nCard_TX
         m_Card_Name_TX = nCard_Name_TX
         m_Home_Phone_TX = nHome_Phone_TX
         m_Fax_Phone_TX = nFax_Phone_TX
         m_Cell_Phone_TX = nCell_Phone_TX
         m_Notes_TX = nNotes_TX
         m_Tax_Exempt_YN = nTax_Exempt_YN
         m_Display_Note_YN = nDisplay_Note_YN
      End Sub

      public Property ParentList As V_CustInfoForInvoiceCollection
               Get
                 Return m_ParentList
               End Get
               Set ( value As V_CustInfoForInvoiceCollection )
                 m_ParentList = Value
               End Set
      End Property

      ''' <summary>
      ''' Copies every current value into the baseline before calling the base AcceptChanges. From
      ''' then on, Original* report exactly the values that were current at acceptance.
      ''' </summary>
      public Overrides Sub AcceptChanges()
         m_OrgCust_ID = m_Cust_ID
         m_OrgAddress_ID = m_Address_ID
         m_OrgAddress_TX = m_Address_TX
         m_OrgCust_Card_ID = m_Cust_Card_ID
         m_OrgCard_TX = m_Card_TX
         m_OrgCard_Name_TX = m_Card_Name_TX
         m_OrgHome_Phone_TX = m_Home_Phone_TX
         m_OrgFax_Phone_TX = m_Fax_Phone_TX
         m_OrgCell_Phone_TX = m_Cell_Phone_TX
         m_OrgNotes_TX = m_Notes_TX
         m_OrgTax_Exempt_YN = m_Tax_Exempt_YN
         m_OrgDisplay_Note_YN = m_Display_Note_YN
         MyBase.AcceptChanges()
      End Sub

      ''' <summary>
      ''' The guard keeps nested calls from overwriting the snapshot. Example: Notes_TX is "A", then
      ''' BeginEdit, set "B", BeginEdit again, CancelEdit; Notes_TX ends as "A", not "B".
      ''' </summary>
      public overrides Sub BeginEdit()
         If Not m_Editing Then
            m_OldCust_ID = m_Cust_ID
            m_OldAddress_ID = m_Address_ID
            m_OldAddress_TX = m_Address_TX
            m_OldCust_Card_ID = m_Cust_Card_ID
            m_OldCard_TX = m_Card_TX
            m_OldCard_Name_TX = m_Card_Name_TX
            m_OldHome_Phone_TX = m_Home_Phone_TX
            m_OldFax_Phone_TX = m_Fax_Phone_TX
            m_OldCell_Phone_TX = m_Cell_Phone_TX
            m_OldNotes_TX = m_Notes_TX
            m_OldTax_Exempt_YN = m_Tax_Exempt_YN
            m_OldDisplay_Note_YN = m_Display_Note_YN
         End If
         m_Editing = True
      End Sub

      ''' <summary>
      ''' Restores the fields directly instead of through the setters, so bindings get no
      ''' NotifyPropertyChanged for the rolled-back values. If no edit is active, the values are
      ''' left untouched.
      ''' </summary>
      public overrides Sub CancelEdit()
         If m_Editing Then
            m_Cust_ID = m_OldCust_ID
            m_Address_ID = m_OldAddress_ID
            m_Address_TX = m_OldAddress_TX
            m_Cust_Card_ID = m_OldCust_Card_ID
            m_Card_TX = m_OldCard_TX
            m_Card_Name_TX = m_OldCard_Name_TX
            m_Home_Phone_TX = m_OldHome_Phone_TX
            m_Fax_Phone_TX = m_OldFax_Phone_TX
            m_Cell_Phone_TX = m_OldCell_Phone_TX
            m_Notes_TX = m_OldNotes_TX
            m_Tax_Exempt_YN = m_OldTax_Exempt_YN
            m_Display_Note_YN = m_OldDisplay_Note_YN
         End If
         ' This runs whether or not an edit was active, so cancelling on a new object that belongs
         ' to a list always takes it out of that list. Both operands are evaluated, but neither
         ' one dereferences m_ParentList.
         If m_NewObject And Not m_ParentList Is Nothing Then
            m_ParentList.Remove(Me)
         End If
         m_Editing = False
      End Sub

      Public Property DtoGUID  As System.Guid
         Get
            Return m_DtoGUID
         End Get
         Set ( value As System.Guid)
            m_DtoGUID = Value
         End Set
      End Property

      ''' <summary>
      ''' The getter returns Nothing when no value is set. The setter stores and notifies in three
      ''' cases: Nothing to a value, a value to Nothing, or two different values. Setting Nothing
      ''' over Nothing, or an equal value, does nothing.
      ''' </summary>
      public Property Cust_ID As Nullable (Of Decimal)
         Get
           if not m_Cust_ID.HasValue then return Nothing
           Return m_Cust_ID.Value
         End Get
         Set ( value As Nullable (Of Decimal) )
            if value.HasValue and not m_Cust_ID.HasValue then
               m_Cust_ID = Value
               NotifyPropertyChanged( "Cust_ID" )
            elseif m_Cust_ID.HasValue and not value.HasValue then
               m_Cust_ID = Value
               NotifyPropertyChanged( "Cust_ID" )
            elseif value.HasValue AndAlso m_Cust_ID.HasValue AndAlso not value.Equals( m_Cust_ID ) then
               m_Cust_ID = Value
               NotifyPropertyChanged( "Cust_ID" )
            End If
         End Set
      End Property

      public Property Address_ID As Nullable (Of Decimal)
         Get
           if not m_Address_ID.HasValue then return Nothing
           Return m_Address_ID.Value
         End Get
         Set ( value As Nullable (Of Decimal) )
            if value.HasValue and not m_Address_ID.HasValue then
               m_Address_ID = Value
               NotifyPropertyChanged( "Address_ID" )
            elseif m_Address_ID.HasValue and not value.HasValue then
               m_Address_ID = Value
               NotifyPropertyChanged( "Address_ID" )
            elseif value.HasValue AndAlso m_Address_ID.HasValue AndAlso not value.Equals( m_Address_ID ) then
               m_Address_ID = Value
               NotifyPropertyChanged( "Address_ID" )
            End If
         End Set
      End Property

      ''' <summary>
      ''' The string setters treat Nothing and "" as the same empty state. Example: with Nothing
      ''' stored, setting "" fails all three branches, so the field stays Nothing and no event
      ''' fires. A change from one non-empty string to another is found by case-sensitive ordinal
      ''' Equals, so "abc" to "ABC" notifies.
      ''' </summary>
      public Property Address_TX As String
         Get
            Return m_Address_TX
         End Get
         Set ( value As String )
            if not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Address_TX) then
            m_Address_TX = Value
            NotifyPropertyChanged( "Address_TX" )
            elseif not String.IsNullOrEmpty(m_Address_TX) And String.IsNullOrEmpty(value) then
               m_Address_TX = Value
               NotifyPropertyChanged( "Address_TX" )
            elseif Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Address_TX) AndAlso not value.Equals( m_Address_TX ) then
               m_Address_TX = Value
               NotifyPropertyChanged( "Address_TX" )
            End If
         End Set
      End Property

      public Property Cust_Card_ID As Nullable (Of Decimal)
         Get
           if not m_Cust_Card_ID.HasValue then return Nothing
           Return m_Cust_Card_ID.Value
         End Get
         Set ( value As Nullable (Of Decimal) )
            if value.HasValue and not m_Cust_Card_ID.HasValue then
               m_Cust_Card_ID = Value
               NotifyPropertyChanged( "Cust_Card_ID" )
            elseif m_Cust_Card_ID.HasValue and not value.HasValue then
               m_Cust_Card_ID = Value
               NotifyPropertyChanged( "Cust_Card_ID" )
            elseif value.HasValue AndAlso m_Cust_Card_ID.HasValue AndAlso not value.Equals( m_Cust_Card_ID ) then
               m_Cust_Card_ID = Value
               NotifyPropertyChanged( "Cust_Card_ID" )
            End If
         End Set
      End Property

      ''' <summary>
      ''' Follows the same empty-equivalence and change-detection rules as Address_TX.
      ''' </summary>
      public Property Card_TX As String
         Get
            Return m_Card_TX
         End Get
         Set ( value As String )
            if not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_TX) then
            m_Card_TX = Value
            NotifyPropertyChanged( "Card_TX" )
            elseif not String.IsNullOrEmpty(m_Card_TX) And String.IsNullOrEmpty(value) then
               m_Card_TX = Value
               NotifyPropertyChanged( "Card_TX" )
            elseif Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Card_TX) AndAlso not value.Equals( m_Card_TX ) then
               m_Card_TX = Value
               NotifyPropertyChanged( "Card_TX" )
            End If
         End Set
      End Property

      public Property Card_Name_TX As String
         Get
            Return m_Card_Name_TX
         End Get
         Set ( value As String )
            if not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Card_Name_TX) then
            m_Card_Name_TX = Value
            NotifyPropertyChanged( "Card_Name_TX" )
            elseif not String.IsNullOrEmpty(m_Card_Name_TX) And String.IsNullOrEmpty(value) then
               m_Card_Name_TX = Value
               NotifyPropertyChanged( "Card_Name_TX" )
            elseif Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Card_Name_TX) AndAlso not value.Equals( m_Card_Name_TX ) then
               m_Card_Name_TX = Value
               NotifyPropertyChanged( "Card_Name_TX" )
            End If
         End Set
      End Property

      public Property Home_Phone_TX As String
         Get
            Return m_Home_Phone_TX
         End Get
         Set ( value As String )
            if not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Home_Phone_TX) then
            m_Home_Phone_TX = Value
            NotifyPropertyChanged( "Home_Phone_TX" )
            elseif not String.IsNullOrEmpty(m_Home_Phone_TX) And String.IsNullOrEmpty(value) then
               m_Home_Phone_TX = Value
               NotifyPropertyChanged( "Home_Phone_TX" )
            elseif Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Home_Phone_TX) AndAlso not value.Equals( m_Home_Phone_TX ) then
               m_Home_Phone_TX = Value
               NotifyPropertyChanged( "Home_Phone_TX" )
            End If
         End Set
      End Property

      public Property Fax_Phone_TX As String
         Get
            Return m_Fax_Phone_TX
         End Get
         Set ( value As String )
            if not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Fax_Phone_TX) then
            m_Fax_Phone_TX = Value
            NotifyPropertyChanged( "Fax_Phone_TX" )
            elseif not String.IsNullOrEmpty(m_Fax_Phone_TX) And String.IsNullOrEmpty(value) then
               m_Fax_Phone_TX = Value
               NotifyPropertyChanged( "Fax_Phone_TX" )
            elseif Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Fax_Phone_TX) AndAlso not value.Equals( m_Fax_Phone_TX ) then
               m_Fax_Phone_TX = Value
               NotifyPropertyChanged( "Fax_Phone_TX" )
            End If
         End Set
      End Property

      public Property Cell_Phone_TX As String
         Get
            Return m_Cell_Phone_TX
         End Get
         Set ( value As String )
            if not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Cell_Phone_TX) then
            m_Cell_Phone_TX = Value
            NotifyPropertyChanged( "Cell_Phone_TX" )
            elseif not String.IsNullOrEmpty(m_Cell_Phone_TX) And String.IsNullOrEmpty(value) then
               m_Cell_Phone_TX = Value
               NotifyPropertyChanged( "Cell_Phone_TX" )
            elseif Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Cell_Phone_TX) AndAlso not value.Equals( m_Cell_Phone_TX ) then
               m_Cell_Phone_TX = Value
               NotifyPropertyChanged( "Cell_Phone_TX" )
            End If
         End Set
      End Property

      public Property Notes_TX As String
         Get
            Return m_Notes_TX
         End Get
         Set ( value As String )
            if not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Notes_TX) then
            m_Notes_TX = Value
            NotifyPropertyChanged( "Notes_TX" )
            elseif not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(value) then
               m_Notes_TX = Value
               NotifyPropertyChanged( "Notes_TX" )
            elseif Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Notes_TX) AndAlso not value.Equals( m_Notes_TX ) then
               m_Notes_TX = Value
               NotifyPropertyChanged( "Notes_TX" )
            End If
         End Set
      End Property

      ''' <summary>
      ''' Any non-empty string is stored as given. The setter does not check for Y or N values.
      ''' </summary>
      public Property Tax_Exempt_YN As String
         Get
            Return m_Tax_Exempt_YN
         End Get
         Set ( value As String )
            if not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Tax_Exempt_YN) then
            m_Tax_Exempt_YN = Value
            NotifyPropertyChanged( "Tax_Exempt_YN" )
            elseif not String.IsNullOrEmpty(m_Tax_Exempt_YN) And String.IsNullOrEmpty(value) then
               m_Tax_Exempt_YN = Value
               NotifyPropertyChanged( "Tax_Exempt_YN" )
            elseif Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Tax_Exempt_YN) AndAlso not value.Equals( m_Tax_Exempt_YN ) then
               m_Tax_Exempt_YN = Value
               NotifyPropertyChanged( "Tax_Exempt_YN" )
            End If
         End Set
      End Property

      ''' <summary>
      ''' Same rules as the other string setters. Switching between Nothing and "" is not recorded.
      ''' </summary>
      public Property Display_Note_YN As String
         Get
            Return m_Display_Note_YN
         End Get
         Set ( value As String )
            if not String.IsNullOrEmpty(value) And String.IsNullOrEmpty(m_Display_Note_YN) then
            m_Display_Note_YN = Value
            NotifyPropertyChanged( "Display_Note_YN" )
            elseif not String.IsNullOrEmpty(m_Display_Note_YN) And String.IsNullOrEmpty(value) then
               m_Display_Note_YN = Value
               NotifyPropertyChanged( "Display_Note_YN" )
            elseif Not String.IsNullOrEmpty(Value) And Not String.IsNullOrEmpty(m_Display_Note_YN) AndAlso not value.Equals( m_Display_Note_YN ) then
               m_Display_Note_YN = Value
               NotifyPropertyChanged( "Display_Note_YN" )
            End If
         End Set
      End Property


    ''' <summary>
    ''' Each Original* property returns the value from the last AcceptChanges. Before any
    ''' acceptance, including right after the value constructor, it returns Nothing.
    ''' </summary>
    Public ReadOnly Property OriginalCust_ID As Nullable(Of Decimal)
        Get
            Return m_OrgCust_ID
        End Get
   End Property

   Public ReadOnly Property OriginalAddress_ID As Nullable(Of Decimal)
        Get
            Return m_OrgAddress_ID
        End Get
   End Property

   Public ReadOnly Property OriginalAddress_TX As String
        Get
            Return m_OrgAddress_TX
        End Get
   End Property

   Public ReadOnly Property OriginalCust_Card_ID As Nullable(Of Decimal)
        Get
            Return m_OrgCust_Card_ID
        End Get
   End Property

   Public ReadOnly Property OriginalCard_TX As String
        Get
            Return m_OrgCard_TX
        End Get
   End Property

   Public ReadOnly Property OriginalCard_Name_TX As String
        Get
            Return m_OrgCard_Name_TX
        End Get
   End Property

   Public ReadOnly Property OriginalHome_Phone_TX As String
        Get
            Return m_OrgHome_Phone_TX
        End Get
   End Property

   Public ReadOnly Property OriginalFax_Phone_TX As String
        Get
            Return m_OrgFax_Phone_TX
        End Get
   End Property

   Public ReadOnly Property OriginalCell_Phone_TX As String
        Get
            Return m_OrgCell_Phone_TX
        End Get
   End Property

   Public ReadOnly Property OriginalNotes_TX As String
        Get
            Return m_OrgNotes_TX
        End Get
   End Property

   Public ReadOnly Property OriginalTax_Exempt_YN As String
        Get
            Return m_OrgTax_Exempt_YN
        End Get
   End Property

   Public ReadOnly Property OriginalDisplay_Note_YN As String
        Get
            Return m_OrgDisplay_Note_YN
        End Get
   End Property


    ''' <summary>
    ''' Returns Nothing whatever the fields hold. Among the members shown here, DtoGUID is the only
    ''' identifier this object carries.
    ''' </summary>
    Public Overrides ReadOnly Property PkId As Object
      Get
            return Nothing
      End Get
   End Property

      ''' <summary>
      ''' Loads the dto and makes its values the accepted baseline.
      ''' </summary>
      public Sub LoadDataFromDto(dto As PosCommon.dtoV_CustInfoForInvoice)
         LoadDataFromDto(dto,true)
      End Sub

      ''' <summary>
      ''' Values pass through the property setters, so NotifyPropertyChanged is raised only for
      ''' fields whose value differs. When Accept is False, the previous baseline is kept, and
      ''' Original* still show the pre-load values. A Nothing dto throws at dto.DtoGUID after
      ''' StartDataLoad has already run.
      ''' </summary>
      public Sub LoadDataFromDto(dto As PosCommon.dtoV_CustInfoForInvoice,Accept As Boolean)
            StartDataLoad()
            m_Dto = dto
            DtoGUID = dto.DtoGUID
            IsDeleted = dto.IsDeleted
            ' Because the setters skip equivalent values, loading a dto whose Address_TX is
            ' Nothing into an object holding "" leaves "" in place.
            Cust_ID = dto.Cust_ID
            Address_ID = dto.Address_ID
            Address_TX = dto.Address_TX
            Cust_Card_ID = dto.Cust_Card_ID
            Card_TX = dto.Card_TX
            Card_Name_TX = dto.Card_Name_TX
            Home_Phone_TX = dto.Home_Phone_TX
            Fax_Phone_TX = dto.Fax_Phone_TX
            Cell_Phone_TX = dto.Cell_Phone_TX
            Notes_TX = dto.Notes_TX
            Tax_Exempt_YN = dto.Tax_Exempt_YN
            Display_Note_YN = dto.Display_Note_YN

            ' EndDataLoad runs before AcceptChanges, so acceptance sees the fully loaded state.
            EndDataLoad()
            if Accept Then
               AcceptChanges()
            End If
            ' Child dtos are loaded last, after this object's own fields are set and, when
            ' requested, accepted.
            LoadDataInChildDtos()
      End Sub

      ''' <summary>
      ''' Builds a new dto from the getters on each call. Only one state flag is set: an inserted
      ''' object reports IsInserted alone, even when HasChanges is also true. An object with neither
      ''' flag leaves both at their dto defaults.
      ''' </summary>
      Public Function GetDto() As PosCommon.dtoV_CustInfoForInvoice
          m_Dto = New PosCommon.dtoV_CustInfoForInvoice()
         m_Dto.DtoGUID = DtoGUID
         m_Dto.IsDeleted = IsDeleted
         If IsInserted Then
            m_Dto.IsInserted = True
         Elseif HasChanges Then
            m_Dto.HasChanges = True
         End If

      	' The getters return the current values, not the baseline, so any uncommitted edit is
      	' included.
      	m_Dto.Cust_ID = Cust_ID
		m_Dto.Address_ID = Address_ID
		m_Dto.Address_TX = Address_TX
		m_Dto.Cust_Card_ID = Cust_Card_ID
		m_Dto.Card_TX = Card_TX
		m_Dto.Card_Name_TX = Card_Name_TX
		m_Dto.Home_Phone_TX = Home_Phone_TX
		m_Dto.Fax_Phone_TX = Fax_Phone_TX
		m_Dto.Cell_Phone_TX = Cell_Phone_TX
		m_Dto.Notes_TX = Notes_TX
		m_Dto.Tax_Exempt_YN = Tax_Exempt_YN
		m_Dto.Display_Note_YN = Display_Note_YN

         ' Called after all fields are filled, so the child dto step works on the completed m_Dto.
         GetChildDtos()
         Return m_Dto
      End Function

      ''' <summary>
      ''' The new object gets a fresh DtoGUID so it does not share an identity with the source. Only
      ''' the twelve data fields are copied, through the setters. IsDeleted, the edit snapshot, the
      ''' accepted baseline and ParentList are not copied, so the clone's Original* values are
      ''' Nothing.
      ''' </summary>
      Public Function GetClone() As V_CustInfoForInvoice
          Dim newDto As New V_CustInfoForInvoice()
          newDto.DtoGUID = Guid.NewGuid()
          newDto.Cust_ID = Cust_ID
          newDto.Address_ID = Address_ID
          newDto.Address_TX = Address_TX
          newDto.Cust_Card_ID = Cust_Card_ID
          newDto.Card_TX = Card_TX
          newDto.Card_Name_TX = Card_Name_TX
          newDto.Home_Phone_TX = Home_Phone_TX
          newDto.Fax_Phone_TX = Fax_Phone_TX
          newDto.Cell_Phone_TX = Cell_Phone_TX
          newDto.Notes_TX = Notes_TX
          newDto.Tax_Exempt_YN = Tax_Exempt_YN
          newDto.Display_Note_YN = Display_Note_YN
          Return newDto
      End Function


   End Class
