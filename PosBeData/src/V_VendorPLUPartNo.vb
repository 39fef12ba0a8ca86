' Holds one record of seven columns (item, PLU text, part, vendor part number, vendor, store
' catalog and an active flag) as an editable object built on BaseBizDataObject, and exchanges it
' with PosCommon.dtoV_VendorPLUPartNo. Each column is kept three times: the current value, a
' snapshot taken by BeginEdit that CancelEdit writes back, and an original taken by AcceptChanges
' that the Original* properties expose. LoadDataFromDto fills the current values through the
' property setters and, by default, accepts them as originals. GetDto builds a fresh DTO from the
' current values plus the inherited insert, change and delete flags.
Imports GalriVik
Imports System.Collections.Generic

Public Class V_VendorPLUPartNo
    Inherits BaseBizDataObject

#Region " Class Level Variables "

   ''' <summary>
   ''' Travels with the DTO: LoadDataFromDto copies it in, GetDto copies it out, and GetClone gives
   ''' the copy a new Guid.
   ''' </summary>
   Private m_DtoGUID As Guid
   ''' <summary>
   ''' Holds the last DTO loaded by LoadDataFromDto or built by GetDto; GetDto replaces it on every
   ''' call.
   ''' </summary>
   Private m_Dto As PosCommon.dtoV_VendorPLUPartNo
   Private m_Item_ID As Nullable(Of Decimal)
   Private m_PLU_TX As String
   Private m_Part_ID As Nullable(Of Decimal)
   Private m_VendorPartNo As String
   Private m_Vendor_ID As Nullable(Of Decimal)
   Private m_Store_Catalog_ID As Nullable(Of Decimal)
   Private m_Activ_YN As String
   ''' <summary>
   ''' Holds the current values as they were at the first BeginEdit of an edit; CancelEdit writes
   ''' these back into the current fields.
   ''' </summary>
   Private m_OldItem_ID As Nullable(Of Decimal)
   Private m_OldPLU_TX As String
   Private m_OldPart_ID As Nullable(Of Decimal)
   Private m_OldVendorPartNo As String
   Private m_OldVendor_ID As Nullable(Of Decimal)
   Private m_OldStore_Catalog_ID As Nullable(Of Decimal)
   Private m_OldActiv_YN As String
   ''' <summary>
   ''' Holds the values as of the last AcceptChanges and backs the read-only Original* properties;
   ''' the parameterized constructor leaves them unset.
   ''' </summary>
   Private m_OrgItem_ID As Nullable(Of Decimal)
   Private m_OrgPLU_TX As String
   Private m_OrgPart_ID As Nullable(Of Decimal)
   Private m_OrgVendorPartNo As String
   Private m_OrgVendor_ID As Nullable(Of Decimal)
   Private m_OrgStore_Catalog_ID As Nullable(Of Decimal)
   Private m_OrgActiv_YN As String

   ''' <summary>
   ''' Names the collection the row belongs to, if any; CancelEdit removes a new row from it.
   ''' </summary>
   Friend m_ParentList As V_VendorPLUPartNoCollection

#End Region

#Region " Constructors "

     ''' <summary>
     ''' Only this constructor runs LoadNew from the base class.
     ''' </summary>
     Public Sub New()

        MyBase.New

        LoadNew()

     End Sub

     ''' <summary>
     ''' Writes straight into the fields, so no change notification is raised, no originals are
     ''' recorded and LoadNew is not called.
     ''' </summary>
     Public Sub New(ByVal nItem_ID As Nullable(Of Decimal), ByVal nPLU_TX As String, ByVal nPart_ID As Nullable(Of Decimal), ByVal nVendorPartNo As String, ByVal nVendor_ID As Nullable(Of Decimal), ByVal nStore_Catalog_ID As Nullable(Of Decimal), ByVal nActiv_YN As String)

       m_Item_ID = nItem_ID
       m_PLU_TX = nPLU_TX
       m_Part_ID = nPart_ID
       m_VendorPartNo = nVendorPartNo
       m_Vendor_ID = nVendor_ID
       m_Store_Catalog_ID = nStore_Catalog_ID
       m_Activ_YN = nActiv_YN

    End Sub

#End Region

#Region " Public Properties "

   Public Property ParentList() As V_VendorPLUPartNoCollection
      Get
         Return m_ParentList
      End Get
      Set(ByVal Value As V_VendorPLUPartNoCollection)
         m_ParentList = Value
      End Set
   End Property

#End Region

#Region " Public Methods "

   ''' <summary>
   ''' Copies the current values into the originals before the base class runs its own accept step;
   ''' running it after a load makes every Original* property match the loaded data.
   ''' </summary>
   Overrides Sub AcceptChanges()

      m_OrgItem_ID = m_Item_ID
      m_OrgPLU_TX = m_PLU_TX
      m_OrgPart_ID = m_Part_ID
      m_OrgVendorPartNo = m_VendorPartNo
      m_OrgVendor_ID = m_Vendor_ID
      m_OrgStore_Catalog_ID = m_Store_Catalog_ID
      m_OrgActiv_YN = m_Activ_YN

      MyBase.AcceptChanges()

   End Sub


   ''' <summary>
   ''' Only the first call of an edit takes the snapshot; another BeginEdit while m_Editing is still
   ''' True keeps the earlier snapshot, so CancelEdit returns to the state before the first call.
   ''' </summary>
   Public Overrides Sub BeginEdit()

      If Not m_Editing Then
         m_OldItem_ID = m_Item_ID
         m_OldPLU_TX = m_PLU_TX
         m_OldPart_ID = m_Part_ID
         m_OldVendorPartNo = m_VendorPartNo
         m_OldVendor_ID = m_Vendor_ID
         m_OldStore_Catalog_ID = m_Store_Catalog_ID
         m_OldActiv_YN = m_Activ_YN
      End If
      m_Editing = True

   End Sub

   ''' <summary>
   ''' Restores the snapshot by writing the fields directly, so no change notifications are raised
   ''' for the rolled-back values.
   ''' </summary>
   Public Overrides Sub CancelEdit()

      If m_Editing Then
         m_Item_ID = m_OldItem_ID
         m_PLU_TX = m_OldPLU_TX
         m_Part_ID = m_OldPart_ID
         m_VendorPartNo = m_OldVendorPartNo
         m_Vendor_ID = m_OldVendor_ID
         m_Store_Catalog_ID = m_OldStore_Catalog_ID
         m_Activ_YN = m_OldActiv_YN
      End If

      ' Runs even when no edit was in progress, so cancelling a new row always drops it from its
      ' parent collection.
      If m_NewObject And m_ParentList IsNot Nothing Then _
         m_ParentList.Remove(Me)

      m_Editing = False

   End Sub

   Public Property DtoGUID() As Guid
      Get
         Return m_DtoGUID
      End Get
      Set(ByVal Value As Guid)
        m_DtoGUID = Value
      End Set
   End Property

   Public Property Item_ID() As Nullable(Of Decimal)
      Get
         If m_Item_ID.HasValue Then
            Return New Nullable(Of Decimal)(m_Item_ID.Value)
         Else
            Return New Nullable(Of Decimal)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         ' A notification fires only on a real change: null to value, value to null, or two
         ' different values. Null over null does nothing, and Equals compares decimals by value,
         ' so setting 5.00 over a stored 5.0 matches no branch and the stored 5.0 keeps its scale.
         If Value.HasValue And Not m_Item_ID.HasValue Then
            m_Item_ID = Value
            NotifyPropertyChanged("Item_ID")
         ElseIf m_Item_ID.HasValue And Not Value.HasValue Then
            m_Item_ID = Value
            NotifyPropertyChanged("Item_ID")
         ElseIf Value.HasValue AndAlso m_Item_ID.HasValue AndAlso Not Value.Equals(m_Item_ID) Then
            m_Item_ID = Value
            NotifyPropertyChanged("Item_ID")
         End If
 End Set
   End Property

   Public Property PLU_TX() As String
      Get
         Return m_PLU_TX
      End Get
      Set(ByVal Value As String)
         ' Nothing and the empty string count as the same, so setting "" over Nothing, or the
         ' reverse, leaves the field untouched with no notification. Other strings compare
         ' ordinally and case-sensitively, so "a" over "A" counts as a change.
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_PLU_TX) Then
            m_PLU_TX = Value
            NotifyPropertyChanged("PLU_TX")
         ElseIf Not String.IsNullOrEmpty(m_PLU_TX) And String.IsNullOrEmpty(Value) Then
            m_PLU_TX = Value
            NotifyPropertyChanged("PLU_TX")
         ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_PLU_TX) AndAlso Not Value.Equals(m_PLU_TX) Then
            m_PLU_TX = Value
            NotifyPropertyChanged("PLU_TX")
         End If
 End Set
   End Property

   Public Property Part_ID() As Nullable(Of Decimal)
      Get
         If m_Part_ID.HasValue Then
            Return New Nullable(Of Decimal)(m_Part_ID.Value)
         Else
            Return New Nullable(Of Decimal)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue And Not m_Part_ID.HasValue Then
            m_Part_ID = Value
            NotifyPropertyChanged("Part_ID")
         ElseIf m_Part_ID.HasValue And Not Value.HasValue Then
            m_Part_ID = Value
            NotifyPropertyChanged("Part_ID")
         ElseIf Value.HasValue AndAlso m_Part_ID.HasValue AndAlso Not Value.Equals(m_Part_ID) Then
            m_Part_ID = Value
            NotifyPropertyChanged("Part_ID")
         End If
 End Set
   End Property

   Public Property VendorPartNo() As String
      Get
         Return m_VendorPartNo
      End Get
      Set(ByVal Value As String)
         If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_VendorPartNo) Then
            m_VendorPartNo = Value
            NotifyPropertyChanged("VendorPartNo")
         ElseIf Not String.IsNullOrEmpty(m_VendorPartNo) And String.IsNullOrEmpty(Value) Then
            m_VendorPartNo = Value
            NotifyPropertyChanged("VendorPartNo")
         ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_VendorPartNo) AndAlso Not Value.Equals(m_VendorPartNo) Then
            m_VendorPartNo = Value
            NotifyPropertyChanged("VendorPartNo")
         End If
 End Set
   End Property

   Public Property Vendor_ID() As Nullable(Of Decimal)
      Get
         If m_Vendor_ID.HasValue Then
            Return New Nullable(Of Decimal)(m_Vendor_ID.Value)
         Else
            Return New Nullable(Of Decimal)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue And Not m_Vendor_ID.HasValue Then
            m_Vendor_ID = Value
            NotifyPropertyChanged("Vendor_ID")
         ElseIf m_Vendor_ID.HasValue And Not Value.HasValue Then
            m_Vendor_ID = Value
            NotifyPropertyChanged("Vendor_ID")
         ElseIf Value.HasValue AndAlso m_Vendor_ID.HasValue AndAlso Not Value.Equals(m_Vendor_ID) Then
            m_Vendor_ID = Value
            NotifyPropertyChanged("Vendor_ID")
         End If
 End Set
   End Property

   Public Property Store_Catalog_ID() As Nullable(Of Decimal)
      Get
         If m_Store_Catalog_ID.HasValue Then
            Return New Nullable(Of Decimal)(m_Store_Catalog_ID.Value)
         Else
            Return New Nullable(Of Decimal)
         End If
      End Get
      Set(ByVal Value As Nullable(Of Decimal))
         If Value.HasValue And Not m_Store_Catalog_ID.HasValue Then
            m_Store_Catalog_ID = Value
            NotifyPropertyChanged("Store_Catalog_ID")
         ElseIf m_Store_Catalog_ID.HasValue And Not Value.HasValue Then
            m_Store_Catalog_ID = Value
            NotifyPropertyChanged("Store_Catalog_ID")
         ElseIf Value.HasValue AndAlso m_Store_Catalog_ID.HasValue AndAlso Not Value.Equals(m_Store_Catalog_ID) Then
            m_Store_Catalog_ID = Value
            NotifyPropertyChanged("Store_Catalog_ID")
         End If
 End Set
   End Property

   ''' <summary>
   ''' The flag follows the same rule as PLU_TX, so an empty string never replaces Nothing.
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
   ''' Each Original* property reports the value at the last AcceptChanges and does not follow later
   ''' edits or cancels.
   ''' </summary>
   ReadOnly Property OriginalItem_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgItem_ID
      End Get
   End Property

   ReadOnly Property OriginalPLU_TX() As String
      Get
         Return m_OrgPLU_TX
      End Get
   End Property

   ReadOnly Property OriginalPart_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgPart_ID
      End Get
   End Property

   ReadOnly Property OriginalVendorPartNo() As String
      Get
         Return m_OrgVendorPartNo
      End Get
   End Property

   ReadOnly Property OriginalVendor_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgVendor_ID
      End Get
   End Property

   ReadOnly Property OriginalStore_Catalog_ID() As Nullable(Of Decimal)
      Get
         Return m_OrgStore_Catalog_ID
      End Get
   End Property

   ReadOnly Property OriginalActiv_YN() As String
      Get
         Return m_OrgActiv_YN
      End Get
   End Property

   ''' <summary>
   ''' Item_ID serves as the key; when it has no value, boxing the empty Nullable makes PkId return
   ''' Nothing.
   ''' </summary>
   Public Overrides ReadOnly Property PkId() As Object
      Get
         Return Item_ID
      End Get
   End Property

   ''' <summary>
   ''' Loads and accepts in one step, so the loaded values become the originals.
   ''' </summary>
   Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_VendorPLUPartNo)
      LoadDataFromDto(dto, True)
   End Sub

   ''' <summary>
   ''' Values pass through the property setters between StartDataLoad and EndDataLoad. With Accept
   ''' set to False, the originals keep their earlier values and can differ from what was just
   ''' loaded. Child DTOs are loaded last, after any accept.
   ''' </summary>
   Public Overloads Sub LoadDataFromDto(ByVal dto As PosCommon.dtoV_VendorPLUPartNo, ByVal Accept As Boolean)

      StartDataLoad()

      m_Dto = dto

      ' Copy Dto data to Member variables 
      DtoGUID = dto.DtoGUID
      IsDeleted = dto.IsDeleted
      Item_ID = dto.Item_ID
      PLU_TX = dto.PLU_TX
      Part_ID = dto.Part_ID
      VendorPartNo = dto.VendorPartNo
      Vendor_ID = dto.Vendor_ID
      Store_Catalog_ID = dto.Store_Catalog_ID
      Activ_YN = dto.Activ_YN


      EndDataLoad()

      If Accept Then AcceptChanges()

   LoadDataInChildDtos()

End Sub

   ''' <summary>
   ''' Builds a new DTO on every call. IsInserted wins over HasChanges, so an inserted row carries
   ''' only its insert flag. A row with neither flag leaves both at their DTO defaults.
   ''' </summary>
   Public Function GetDto() As PosCommon.dtoV_VendorPLUPartNo

      m_Dto = New PosCommon.dtoV_VendorPLUPartNo

      m_Dto.DtoGUID = DtoGUID
      m_Dto.IsDeleted = IsDeleted
      If IsInserted Then
         m_Dto.IsInserted = True
      ElseIf HasChanges Then
         m_Dto.HasChanges = True
      End If

      ' Copy Data to Dto 
      m_Dto.Item_ID = Item_ID
      m_Dto.PLU_TX = PLU_TX
      m_Dto.Part_ID = Part_ID
      m_Dto.VendorPartNo = VendorPartNo
      m_Dto.Vendor_ID = Vendor_ID
      m_Dto.Store_Catalog_ID = Store_Catalog_ID
      m_Dto.Activ_YN = Activ_YN

      ' Called only after m_Dto has been replaced by the new DTO and every column has been copied
      ' into it.
      GetChildDtos()

      Return m_Dto

   End Function

   ''' <summary>
   ''' Builds the copy with the parameterless constructor and sets the seven columns through the
   ''' setters, with a fresh DtoGUID. Originals, the edit snapshot, IsDeleted and ParentList are not
   ''' carried over.
   ''' </summary>
   Public Function GetClone() As V_VendorPLUPartNo

      Return New V_VendorPLUPartNo With { _
       .DtoGUID = Guid.NewGuid(), _
         .Item_ID = Me.Item_ID, _
         .PLU_TX = Me.PLU_TX, _
         .Part_ID = Me.Part_ID, _
         .VendorPartNo = Me.VendorPartNo, _
         .Vendor_ID = Me.Vendor_ID, _
         .Store_Catalog_ID = Me.Store_Catalog_ID, _
         .Activ_YN = Me.Activ_YN _
   }

   End Function

#End Region

End Class
