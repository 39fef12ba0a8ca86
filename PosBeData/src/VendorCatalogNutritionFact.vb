' Holds one vendor catalog nutrition-fact record as an editable business object built on
' GalriVik.BaseBizDataObject. Each of its thirteen record fields is kept in three copies: the
' current value, an edit snapshot (m_Old*) and an accepted baseline (m_Org*). Values come in from
' a dtoVendorCatalogNutritionFact through LoadDataFromDto, which passes them through the property
' setters and can then accept them as the baseline. GetDto sends the current values back out with
' an inserted or changed flag. BeginEdit and CancelEdit give one level of undo over the current
' fields, and cancelling a new object that sits in a parent collection removes it from that
' collection.
Option Strict On
Option Explicit On
Imports System
Imports PosCommon

''' <summary>
''' m_Editing, m_NewObject, IsDeleted, IsInserted, HasChanges, NotifyPropertyChanged, StartDataLoad,
''' EndDataLoad, LoadNew and the child-dto hooks all come from the base class; this class only
''' supplies the per-field copying between current, snapshot, baseline and dto.
''' </summary>
Public Class VendorCatalogNutritionFact
  Inherits GalriVik.BaseBizDataObject

#Region "Defaults..."
  ''' <summary>
  ''' Only Activ_YN gets a default. The value goes through the property setter, so a notification is
  ''' raised when the field was empty beforehand.
  ''' </summary>
  Public Overrides Sub LoadDefaults()
    Activ_YN = "Y"
  End Sub

#End Region

#Region "Constructors..."
  ''' <summary>
  ''' Runs the base constructor and then the base LoadNew, unlike the field-by-field constructor
  ''' below.
  ''' </summary>
  Public Sub New()
    MyBase.New()
    LoadNew()
  End Sub

  ''' <summary>
  ''' Writes the backing fields directly and skips the setters, so no change notification or
  ''' comparison happens. LoadNew is not called, and the Original* values stay unset until
  ''' AcceptChanges runs. VB inserts the implicit parameterless MyBase.New call.
  ''' </summary>
  Public Sub New(ByVal nVendor_Catalog_Nutrition_Facts_ID As System.Nullable(Of Decimal), _
                 ByVal nVendor_Num_TX As String, _
                 ByVal nNutrition_Percentage_Value_TX As String, _
                 ByVal nNutrition_Type_TX As String, _
                 ByVal nNutrition_Value_TX As String, _
                 ByVal nServing_Size_Description_TX As String, _
                 ByVal nServings_Per_Container_TX As String, _
                 ByVal nCreat_DT As System.Nullable(Of Date), _
                 ByVal nCreat_BY As String, _
                 ByVal nMod_DT As System.Nullable(Of Date), _
                 ByVal nMod_BY As String, _
                 ByVal nActiv_YN As String, _
                 ByVal nVendor_ID As System.Nullable(Of Decimal))
    m_Vendor_Catalog_Nutrition_Facts_ID = nVendor_Catalog_Nutrition_Facts_ID
    m_Vendor_Num_TX = nVendor_Num_TX
    m_Nutrition_Percentage_Value_TX = nNutrition_Percentage_Value_TX
    m_Nutrition_Type_TX = nNutrition_Type_TX
    m_Nutrition_Value_TX = nNutrition_Value_TX
    m_Serving_Size_Description_TX = nServing_Size_Description_TX
    m_Servings_Per_Container_TX = nServings_Per_Container_TX
    m_Creat_DT = nCreat_DT
    m_Creat_BY = nCreat_BY
    m_Mod_DT = nMod_DT
    m_Mod_BY = nMod_BY
    m_Activ_YN = nActiv_YN
    m_Vendor_ID = nVendor_ID

  End Sub
#End Region

#Region "Parent Object Linkage..."
  ''' <summary>
  ''' Declared Friend so code in the same assembly can link the item to its collection without the
  ''' property. CancelEdit reads it to detach a new item.
  ''' </summary>
  Friend m_ParentList As VendorCatalogNutritionFactCollection

  Public Property ParentList() As VendorCatalogNutritionFactCollection
    Get
      Return m_ParentList
    End Get
    Set(ByVal value As VendorCatalogNutritionFactCollection)
      m_ParentList = value
    End Set
  End Property
#End Region

#Region "Accept/Cancel..."
  ''' <summary>
  ''' Makes the current values the new baseline that the Original* properties report. The copying
  ''' finishes before the base AcceptChanges runs.
  ''' </summary>
  Public Overrides Sub AcceptChanges()
    m_OrgVendor_Catalog_Nutrition_Facts_ID = m_Vendor_Catalog_Nutrition_Facts_ID
    m_OrgVendor_Num_TX = m_Vendor_Num_TX
    m_OrgNutrition_Percentage_Value_TX = m_Nutrition_Percentage_Value_TX
    m_OrgNutrition_Type_TX = m_Nutrition_Type_TX
    m_OrgNutrition_Value_TX = m_Nutrition_Value_TX
    m_OrgServing_Size_Description_TX = m_Serving_Size_Description_TX
    m_OrgServings_Per_Container_TX = m_Servings_Per_Container_TX
    m_OrgCreat_DT = m_Creat_DT
    m_OrgCreat_BY = m_Creat_BY
    m_OrgMod_DT = m_Mod_DT
    m_OrgMod_BY = m_Mod_BY
    m_OrgActiv_YN = m_Activ_YN
    m_OrgVendor_ID = m_Vendor_ID

    MyBase.AcceptChanges()
  End Sub

  ''' <summary>
  ''' Snapshot taken by BeginEdit and restored by CancelEdit. DtoGUID is not part of it.
  ''' </summary>
  Dim m_OldVendor_Catalog_Nutrition_Facts_ID As System.Nullable(Of Decimal)
  Dim m_OldVendor_Num_TX As String
  Dim m_OldNutrition_Percentage_Value_TX As String
  Dim m_OldNutrition_Type_TX As String
  Dim m_OldNutrition_Value_TX As String
  Dim m_OldServing_Size_Description_TX As String
  Dim m_OldServings_Per_Container_TX As String
  Dim m_OldCreat_DT As System.Nullable(Of Date)
  Dim m_OldCreat_BY As String
  Dim m_OldMod_DT As System.Nullable(Of Date)
  Dim m_OldMod_BY As String
  Dim m_OldActiv_YN As String
  Dim m_OldVendor_ID As System.Nullable(Of Decimal)


  ''' <summary>
  ''' The guard keeps the first snapshot when BeginEdit is called more than once. For example, with
  ''' Vendor_Num_TX "A", BeginEdit, set "B", then BeginEdit again: the snapshot still holds "A", and
  ''' CancelEdit returns to it.
  ''' </summary>
  Public Overrides Sub BeginEdit()
    If m_Editing = False Then
      m_OldVendor_Catalog_Nutrition_Facts_ID = m_Vendor_Catalog_Nutrition_Facts_ID
      m_OldVendor_Num_TX = m_Vendor_Num_TX
      m_OldNutrition_Percentage_Value_TX = m_Nutrition_Percentage_Value_TX
      m_OldNutrition_Type_TX = m_Nutrition_Type_TX
      m_OldNutrition_Value_TX = m_Nutrition_Value_TX
      m_OldServing_Size_Description_TX = m_Serving_Size_Description_TX
      m_OldServings_Per_Container_TX = m_Servings_Per_Container_TX
      m_OldCreat_DT = m_Creat_DT
      m_OldCreat_BY = m_Creat_BY
      m_OldMod_DT = m_Mod_DT
      m_OldMod_BY = m_Mod_BY
      m_OldActiv_YN = m_Activ_YN
      m_OldVendor_ID = m_Vendor_ID

    End If
    ' Set on every call, so a later CancelEdit will restore the fields.
    m_Editing = True
  End Sub

  ''' <summary>
  ''' Restores the fields straight from the snapshot, bypassing the setters, so no property-change
  ''' notifications are raised for the rollback. DtoGUID keeps whatever value it has.
  ''' </summary>
  Public Overrides Sub CancelEdit()
    If m_Editing = True Then
      m_Vendor_Catalog_Nutrition_Facts_ID = m_OldVendor_Catalog_Nutrition_Facts_ID
      m_Vendor_Num_TX = m_OldVendor_Num_TX
      m_Nutrition_Percentage_Value_TX = m_OldNutrition_Percentage_Value_TX
      m_Nutrition_Type_TX = m_OldNutrition_Type_TX
      m_Nutrition_Value_TX = m_OldNutrition_Value_TX
      m_Serving_Size_Description_TX = m_OldServing_Size_Description_TX
      m_Servings_Per_Container_TX = m_OldServings_Per_Container_TX
      m_Creat_DT = m_OldCreat_DT
      m_Creat_BY = m_OldCreat_BY
      m_Mod_DT = m_OldMod_DT
      m_Mod_BY = m_OldMod_BY
      m_Activ_YN = m_OldActiv_YN
      m_Vendor_ID = m_OldVendor_ID

    End If
    ' Runs whether or not an edit was in progress. Because And is used, both operands are
    ' evaluated, and a new object with no parent list is simply left alone.
    If m_NewObject = True And Not m_ParentList Is Nothing Then
      m_ParentList.Remove(Me)
    End If
    ' Clearing the flag means the next BeginEdit takes a fresh snapshot.
    m_Editing = False
  End Sub

#End Region

#Region "Property Definitions..."

  ''' <summary>
  ''' Plain storage with no change check or notification. It is excluded from the snapshot, the
  ''' baseline and GetClone, and is carried only by LoadDataFromDto and GetDto.
  ''' </summary>
  Dim m_DtoGUID As Guid
  Public Property DtoGUID() As Guid
    Get
      Return m_DtoGUID
    End Get

    Set(ByVal Value As Guid)
      m_DtoGUID = Value
    End Set
  End Property

  Dim m_Vendor_Catalog_Nutrition_Facts_ID As System.Nullable(Of Decimal)
  Public Property Vendor_Catalog_Nutrition_Facts_ID() As System.Nullable(Of Decimal)
    Get
      ' Returns an equal Nullable. When empty it returns Nothing, which for Nullable(Of Decimal)
      ' is the no-value state.
      If (Not m_Vendor_Catalog_Nutrition_Facts_ID.HasValue) Then
        Return Nothing
      Else
        Return New System.Nullable(Of Decimal)(m_Vendor_Catalog_Nutrition_Facts_ID.Value)
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      ' Covers three cases: empty to value, value to empty, and value to a different value. Each
      ' assigns and notifies. Empty to empty falls through all branches and changes nothing.
      If (Value.HasValue = True And Not m_Vendor_Catalog_Nutrition_Facts_ID.HasValue) Then
        m_Vendor_Catalog_Nutrition_Facts_ID = Value
        NotifyPropertyChanged("Vendor_Catalog_Nutrition_Facts_ID")
      ElseIf (m_Vendor_Catalog_Nutrition_Facts_ID.HasValue = True And Not Value.HasValue) Then
        m_Vendor_Catalog_Nutrition_Facts_ID = Value
        NotifyPropertyChanged("Vendor_Catalog_Nutrition_Facts_ID")
      ElseIf (Value.HasValue = True And m_Vendor_Catalog_Nutrition_Facts_ID.HasValue) Then
        ' Decimal equality compares numeric value, so setting 5.00 over a stored 5.0 counts as
        ' equal: the stored 5.0 keeps its scale and no notification fires.
        If (Not Value.Equals(m_Vendor_Catalog_Nutrition_Facts_ID)) Then
          m_Vendor_Catalog_Nutrition_Facts_ID = Value
          NotifyPropertyChanged("Vendor_Catalog_Nutrition_Facts_ID")
        End If
      End If
    End Set

  End Property


  Dim m_Vendor_Num_TX As String
  Public Property Vendor_Num_TX() As String
    Get
      Return m_Vendor_Num_TX
    End Get
    Set(ByVal Value As String)
      ' Null and "" are both treated as empty. Moving between them matches no branch, so the field
      ' is not assigned. For example, a field holding Nothing that is set to "" still holds
      ' Nothing afterwards.
      If (Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Vendor_Num_TX) = True) Then
        m_Vendor_Num_TX = Value
        NotifyPropertyChanged("Vendor_Num_TX")
      ElseIf (String.IsNullOrEmpty(m_Vendor_Num_TX) = False And String.IsNullOrEmpty(Value) = True) Then
        m_Vendor_Num_TX = Value
        NotifyPropertyChanged("Vendor_Num_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Vendor_Num_TX) = True) Then
        ' String.Equals is an ordinal, case-sensitive comparison, so "abc" replacing "ABC" is
        ' stored and notified.
        If (Not Value.Equals(m_Vendor_Num_TX)) Then
          m_Vendor_Num_TX = Value
          NotifyPropertyChanged("Vendor_Num_TX")
        End If
      End If
    End Set

  End Property


  Dim m_Nutrition_Percentage_Value_TX As String
  ''' <summary>
  ''' Uses the same empty/non-empty rules as Vendor_Num_TX. The content is free text and is never
  ''' parsed as a number here.
  ''' </summary>
  Public Property Nutrition_Percentage_Value_TX() As String
    Get
      Return m_Nutrition_Percentage_Value_TX
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Nutrition_Percentage_Value_TX) = True) Then
        m_Nutrition_Percentage_Value_TX = Value
        NotifyPropertyChanged("Nutrition_Percentage_Value_TX")
      ElseIf (String.IsNullOrEmpty(m_Nutrition_Percentage_Value_TX) = False And String.IsNullOrEmpty(Value) = True) Then
        m_Nutrition_Percentage_Value_TX = Value
        NotifyPropertyChanged("Nutrition_Percentage_Value_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Nutrition_Percentage_Value_TX) = True) Then
        If (Not Value.Equals(m_Nutrition_Percentage_Value_TX)) Then
          m_Nutrition_Percentage_Value_TX = Value
          NotifyPropertyChanged("Nutrition_Percentage_Value_TX")
        End If
      End If
    End Set

  End Property


  Dim m_Nutrition_Type_TX As String
  ''' <summary>
  ''' Uses the same three-branch rule. Repeating the value already stored raises no notification.
  ''' </summary>
  Public Property Nutrition_Type_TX() As String
    Get
      Return m_Nutrition_Type_TX
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Nutrition_Type_TX) = True) Then
        m_Nutrition_Type_TX = Value
        NotifyPropertyChanged("Nutrition_Type_TX")
      ElseIf (String.IsNullOrEmpty(m_Nutrition_Type_TX) = False And String.IsNullOrEmpty(Value) = True) Then
        m_Nutrition_Type_TX = Value
        NotifyPropertyChanged("Nutrition_Type_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Nutrition_Type_TX) = True) Then
        If (Not Value.Equals(m_Nutrition_Type_TX)) Then
          m_Nutrition_Type_TX = Value
          NotifyPropertyChanged("Nutrition_Type_TX")
        End If
      End If
    End Set

  End Property


  Dim m_Nutrition_Value_TX As String
  ''' <summary>
  ''' Free text as well; nothing ties it to Nutrition_Type_TX or to the percentage field.
  ''' </summary>
  Public Property Nutrition_Value_TX() As String
    Get
      Return m_Nutrition_Value_TX
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Nutrition_Value_TX) = True) Then
        m_Nutrition_Value_TX = Value
        NotifyPropertyChanged("Nutrition_Value_TX")
      ElseIf (String.IsNullOrEmpty(m_Nutrition_Value_TX) = False And String.IsNullOrEmpty(Value) = True) Then
        m_Nutrition_Value_TX = Value
        NotifyPropertyChanged("Nutrition_Value_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Nutrition_Value_TX) = True) Then
        If (Not Value.Equals(m_Nutrition_Value_TX)) Then
          m_Nutrition_Value_TX = Value
          NotifyPropertyChanged("Nutrition_Value_TX")
        End If
      End If
    End Set

  End Property


  Dim m_Serving_Size_Description_TX As String
  ''' <summary>
  ''' Uses the same setter rule; an empty value cannot overwrite an empty value of the other kind
  ''' (Nothing versus "").
  ''' </summary>
  Public Property Serving_Size_Description_TX() As String
    Get
      Return m_Serving_Size_Description_TX
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Serving_Size_Description_TX) = True) Then
        m_Serving_Size_Description_TX = Value
        NotifyPropertyChanged("Serving_Size_Description_TX")
      ElseIf (String.IsNullOrEmpty(m_Serving_Size_Description_TX) = False And String.IsNullOrEmpty(Value) = True) Then
        m_Serving_Size_Description_TX = Value
        NotifyPropertyChanged("Serving_Size_Description_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Serving_Size_Description_TX) = True) Then
        If (Not Value.Equals(m_Serving_Size_Description_TX)) Then
          m_Serving_Size_Description_TX = Value
          NotifyPropertyChanged("Serving_Size_Description_TX")
        End If
      End If
    End Set

  End Property


  Dim m_Servings_Per_Container_TX As String
  ''' <summary>
  ''' Kept as text, so values such as "about 4" pass through unchanged.
  ''' </summary>
  Public Property Servings_Per_Container_TX() As String
    Get
      Return m_Servings_Per_Container_TX
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Servings_Per_Container_TX) = True) Then
        m_Servings_Per_Container_TX = Value
        NotifyPropertyChanged("Servings_Per_Container_TX")
      ElseIf (String.IsNullOrEmpty(m_Servings_Per_Container_TX) = False And String.IsNullOrEmpty(Value) = True) Then
        m_Servings_Per_Container_TX = Value
        NotifyPropertyChanged("Servings_Per_Container_TX")
      ElseIf (Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Servings_Per_Container_TX) = True) Then
        If (Not Value.Equals(m_Servings_Per_Container_TX)) Then
          m_Servings_Per_Container_TX = Value
          NotifyPropertyChanged("Servings_Per_Container_TX")
        End If
      End If
    End Set

  End Property


  Dim m_Creat_DT As System.Nullable(Of Date)
  ''' <summary>
  ''' Follows the Nullable pattern used for the key.
  ''' </summary>
  Public Property Creat_DT() As System.Nullable(Of Date)
    Get
      If (Not m_Creat_DT.HasValue) Then
        Return Nothing
      Else
        Return New System.Nullable(Of Date)(m_Creat_DT.Value)
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of Date))
      If (Value.HasValue = True And Not m_Creat_DT.HasValue) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (m_Creat_DT.HasValue = True And Not Value.HasValue) Then
        m_Creat_DT = Value
        NotifyPropertyChanged("Creat_DT")
      ElseIf (Value.HasValue = True And m_Creat_DT.HasValue) Then
        ' DateTime equality compares ticks and ignores Kind, so the same ticks with a different
        ' Kind are not stored.
        If (Not Value.Equals(m_Creat_DT)) Then
          m_Creat_DT = Value
          NotifyPropertyChanged("Creat_DT")
        End If
      End If
    End Set

  End Property


  Dim m_Creat_BY As String
  ''' <summary>
  ''' Uses the string setter rule; no part of this class fills it in automatically.
  ''' </summary>
  Public Property Creat_BY() As String
    Get
      Return m_Creat_BY
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Creat_BY) = True) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (String.IsNullOrEmpty(m_Creat_BY) = False And String.IsNullOrEmpty(Value) = True) Then
        m_Creat_BY = Value
        NotifyPropertyChanged("Creat_BY")
      ElseIf (Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Creat_BY) = True) Then
        If (Not Value.Equals(m_Creat_BY)) Then
          m_Creat_BY = Value
          NotifyPropertyChanged("Creat_BY")
        End If
      End If
    End Set

  End Property


  Dim m_Mod_DT As System.Nullable(Of Date)
  ''' <summary>
  ''' Not updated by any code in this class when other fields change; it moves only when something
  ''' sets it.
  ''' </summary>
  Public Property Mod_DT() As System.Nullable(Of Date)
    Get
      If (Not m_Mod_DT.HasValue) Then
        Return Nothing
      Else
        Return New System.Nullable(Of Date)(m_Mod_DT.Value)
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of Date))
      If (Value.HasValue = True And Not m_Mod_DT.HasValue) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (m_Mod_DT.HasValue = True And Not Value.HasValue) Then
        m_Mod_DT = Value
        NotifyPropertyChanged("Mod_DT")
      ElseIf (Value.HasValue = True And m_Mod_DT.HasValue) Then
        If (Not Value.Equals(m_Mod_DT)) Then
          m_Mod_DT = Value
          NotifyPropertyChanged("Mod_DT")
        End If
      End If
    End Set

  End Property


  Dim m_Mod_BY As String
  ''' <summary>
  ''' Follows the same string setter rule as Creat_BY.
  ''' </summary>
  Public Property Mod_BY() As String
    Get
      Return m_Mod_BY
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Mod_BY) = True) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (String.IsNullOrEmpty(m_Mod_BY) = False And String.IsNullOrEmpty(Value) = True) Then
        m_Mod_BY = Value
        NotifyPropertyChanged("Mod_BY")
      ElseIf (Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Mod_BY) = True) Then
        If (Not Value.Equals(m_Mod_BY)) Then
          m_Mod_BY = Value
          NotifyPropertyChanged("Mod_BY")
        End If
      End If
    End Set

  End Property


  Dim m_Activ_YN As String
  ''' <summary>
  ''' Nothing limits the value to Y or N. LoadDefaults writes "Y", and "y" would be kept as a
  ''' distinct value.
  ''' </summary>
  Public Property Activ_YN() As String
    Get
      Return m_Activ_YN
    End Get
    Set(ByVal Value As String)
      If (Not String.IsNullOrEmpty(Value) = True And String.IsNullOrEmpty(m_Activ_YN) = True) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (String.IsNullOrEmpty(m_Activ_YN) = False And String.IsNullOrEmpty(Value) = True) Then
        m_Activ_YN = Value
        NotifyPropertyChanged("Activ_YN")
      ElseIf (Not String.IsNullOrEmpty(Value) = True And Not String.IsNullOrEmpty(m_Activ_YN) = True) Then
        If (Not Value.Equals(m_Activ_YN)) Then
          m_Activ_YN = Value
          NotifyPropertyChanged("Activ_YN")
        End If
      End If
    End Set

  End Property


  Dim m_Vendor_ID As System.Nullable(Of Decimal)
  ''' <summary>
  ''' Follows the same Nullable and decimal-equality rules as the key property.
  ''' </summary>
  Public Property Vendor_ID() As System.Nullable(Of Decimal)
    Get
      If (Not m_Vendor_ID.HasValue) Then
        Return Nothing
      Else
        Return New System.Nullable(Of Decimal)(m_Vendor_ID.Value)
      End If
    End Get
    Set(ByVal Value As System.Nullable(Of Decimal))
      If (Value.HasValue = True And Not m_Vendor_ID.HasValue) Then
        m_Vendor_ID = Value
        NotifyPropertyChanged("Vendor_ID")
      ElseIf (m_Vendor_ID.HasValue = True And Not Value.HasValue) Then
        m_Vendor_ID = Value
        NotifyPropertyChanged("Vendor_ID")
      ElseIf (Value.HasValue = True And m_Vendor_ID.HasValue) Then
        If (Not Value.Equals(m_Vendor_ID)) Then
          m_Vendor_ID = Value
          NotifyPropertyChanged("Vendor_ID")
        End If
      End If
    End Set

  End Property


#End Region

#Region "Original Values..."
  ''' <summary>
  ''' The baseline fields stay Nothing until the first AcceptChanges. Setters and CancelEdit never
  ''' touch them, so they hold the last accepted state.
  ''' </summary>
  Dim m_OrgVendor_Catalog_Nutrition_Facts_ID As System.Nullable(Of Decimal)
  Public ReadOnly Property OriginalVendor_Catalog_Nutrition_Facts_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgVendor_Catalog_Nutrition_Facts_ID
    End Get
  End Property

  Dim m_OrgVendor_Num_TX As String
  Public ReadOnly Property OriginalVendor_Num_TX() As String
    Get
      Return m_OrgVendor_Num_TX
    End Get
  End Property

  Dim m_OrgNutrition_Percentage_Value_TX As String
  Public ReadOnly Property OriginalNutrition_Percentage_Value_TX() As String
    Get
      Return m_OrgNutrition_Percentage_Value_TX
    End Get
  End Property

  Dim m_OrgNutrition_Type_TX As String
  Public ReadOnly Property OriginalNutrition_Type_TX() As String
    Get
      Return m_OrgNutrition_Type_TX
    End Get
  End Property

  Dim m_OrgNutrition_Value_TX As String
  Public ReadOnly Property OriginalNutrition_Value_TX() As String
    Get
      Return m_OrgNutrition_Value_TX
    End Get
  End Property

  Dim m_OrgServing_Size_Description_TX As String
  Public ReadOnly Property OriginalServing_Size_Description_TX() As String
    Get
      Return m_OrgServing_Size_Description_TX
    End Get
  End Property

  Dim m_OrgServings_Per_Container_TX As String
  Public ReadOnly Property OriginalServings_Per_Container_TX() As String
    Get
      Return m_OrgServings_Per_Container_TX
    End Get
  End Property

  Dim m_OrgCreat_DT As System.Nullable(Of Date)
  Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of Date)
    Get
      Return m_OrgCreat_DT
    End Get
  End Property

  Dim m_OrgCreat_BY As String
  Public ReadOnly Property OriginalCreat_BY() As String
    Get
      Return m_OrgCreat_BY
    End Get
  End Property

  Dim m_OrgMod_DT As System.Nullable(Of Date)
  Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of Date)
    Get
      Return m_OrgMod_DT
    End Get
  End Property

  Dim m_OrgMod_BY As String
  Public ReadOnly Property OriginalMod_BY() As String
    Get
      Return m_OrgMod_BY
    End Get
  End Property

  Dim m_OrgActiv_YN As String
  Public ReadOnly Property OriginalActiv_YN() As String
    Get
      Return m_OrgActiv_YN
    End Get
  End Property

  Dim m_OrgVendor_ID As System.Nullable(Of Decimal)
  Public ReadOnly Property OriginalVendor_ID() As System.Nullable(Of Decimal)
    Get
      Return m_OrgVendor_ID
    End Get
  End Property


#End Region

#Region "Public Functions..."

  ''' <summary>
  ''' Holds whichever dto was last loaded or built. It is replaced by every LoadDataFromDto and
  ''' GetDto call.
  ''' </summary>
  Private m_Dto As dtoVendorCatalogNutritionFact

  ''' <summary>
  ''' Boxing a Nullable with no value gives Nothing, so an unsaved record whose key was never set
  ''' reports a Nothing PkId.
  ''' </summary>
  Public Overrides ReadOnly Property PkId() As Object
    Get
      Return Vendor_Catalog_Nutrition_Facts_ID
    End Get
  End Property


  Public Sub LoadDataFromDto(ByVal dto As dtoVendorCatalogNutritionFact)

    ' Loads the values and accepts them as the baseline by default.
    LoadDataFromDto(dto, True)

  End Sub

  ''' <summary>
  ''' A Nothing dto throws a NullReferenceException at the first member access, after StartDataLoad
  ''' has already run.
  ''' </summary>
  Public Sub LoadDataFromDto(ByVal dto As dtoVendorCatalogNutritionFact, ByVal Accept As Boolean)
    StartDataLoad()

    m_Dto = dto
    Me.DtoGUID = dto.DtoGUID
    Me.IsDeleted = dto.IsDeleted
    ' Values go through the setters, so the empty-to-empty rule applies. A dto "" over a current
    ' Nothing leaves Nothing in place.
    Me.Vendor_Catalog_Nutrition_Facts_ID = dto.Vendor_Catalog_Nutrition_Facts_ID
    Me.Vendor_Num_TX = dto.Vendor_Num_TX
    Me.Nutrition_Percentage_Value_TX = dto.Nutrition_Percentage_Value_TX
    Me.Nutrition_Type_TX = dto.Nutrition_Type_TX
    Me.Nutrition_Value_TX = dto.Nutrition_Value_TX
    Me.Serving_Size_Description_TX = dto.Serving_Size_Description_TX
    Me.Servings_Per_Container_TX = dto.Servings_Per_Container_TX
    Me.Creat_DT = dto.Creat_DT
    Me.Creat_BY = dto.Creat_BY
    Me.Mod_DT = dto.Mod_DT
    Me.Mod_BY = dto.Mod_BY
    Me.Activ_YN = dto.Activ_YN
    Me.Vendor_ID = dto.Vendor_ID

    ' EndDataLoad is placed after every field is written and before AcceptChanges.
    EndDataLoad()

    ' With Accept False the loaded values stay as pending changes against the previous baseline.
    If Accept Then AcceptChanges()

    ' Child dtos are handled after acceptance, so accepting this record does not depend on them.
    LoadDataInChildDtos()

  End Sub

  Public Overloads Function GetDto() As dtoVendorCatalogNutritionFact
    ' Each call builds a new dto, so callers never share a dto with an earlier GetDto.
    m_Dto = New dtoVendorCatalogNutritionFact
    m_Dto.DtoGUID = Me.DtoGUID
    m_Dto.IsDeleted = Me.IsDeleted

    ' Indicate Dto Change Status
    If Me.IsInserted Then
      ' An inserted record is flagged only as inserted, and HasChanges is left unset even if
      ' fields were edited afterwards.
      m_Dto.IsInserted = True
    ElseIf Me.HasChanges Then
      m_Dto.HasChanges = True
    End If

    ' Values are read through the getters, so an unset key or date goes out as a Nullable with no
    ' value.
    m_Dto.Vendor_Catalog_Nutrition_Facts_ID = Me.Vendor_Catalog_Nutrition_Facts_ID
    m_Dto.Vendor_Num_TX = Me.Vendor_Num_TX
    m_Dto.Nutrition_Percentage_Value_TX = Me.Nutrition_Percentage_Value_TX
    m_Dto.Nutrition_Type_TX = Me.Nutrition_Type_TX
    m_Dto.Nutrition_Value_TX = Me.Nutrition_Value_TX
    m_Dto.Serving_Size_Description_TX = Me.Serving_Size_Description_TX
    m_Dto.Servings_Per_Container_TX = Me.Servings_Per_Container_TX
    m_Dto.Creat_DT = Me.Creat_DT
    m_Dto.Creat_BY = Me.Creat_BY
    m_Dto.Mod_DT = Me.Mod_DT
    m_Dto.Mod_BY = Me.Mod_BY
    m_Dto.Activ_YN = Me.Activ_YN
    m_Dto.Vendor_ID = Me.Vendor_ID

    ' Runs after the fields are filled, using the m_Dto that was just created.
    GetChildDtos()

    Return m_Dto
  End Function
  ''' <summary>
  ''' Produces a detached copy of the thirteen record fields. DtoGUID, IsDeleted, ParentList and the
  ''' Original* baseline are not copied, and the copy comes from the parameterless constructor, so
  ''' LoadNew has run on it.
  ''' </summary>
  Function GetClone() As VendorCatalogNutritionFact

    Dim CopyObject As New VendorCatalogNutritionFact

    ' The copy goes through the setters, so where both source and copy are empty but of different
    ' kinds (Nothing versus ""), the copy keeps the value its constructor left.
    CopyObject.Vendor_Catalog_Nutrition_Facts_ID = Me.Vendor_Catalog_Nutrition_Facts_ID
    CopyObject.Vendor_Num_TX = Me.Vendor_Num_TX
    CopyObject.Nutrition_Percentage_Value_TX = Me.Nutrition_Percentage_Value_TX
    CopyObject.Nutrition_Type_TX = Me.Nutrition_Type_TX
    CopyObject.Nutrition_Value_TX = Me.Nutrition_Value_TX
    CopyObject.Serving_Size_Description_TX = Me.Serving_Size_Description_TX
    CopyObject.Servings_Per_Container_TX = Me.Servings_Per_Container_TX
    CopyObject.Creat_DT = Me.Creat_DT
    CopyObject.Creat_BY = Me.Creat_BY
    CopyObject.Mod_DT = Me.Mod_DT
    CopyObject.Mod_BY = Me.Mod_BY
    CopyObject.Activ_YN = Me.Activ_YN
    CopyObject.Vendor_ID = Me.Vendor_ID

    Return CopyObject
  End Function


#End Region


End Class
