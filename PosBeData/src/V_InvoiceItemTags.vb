Imports Microsoft.VisualBasic
Imports System
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports PosCommon
Imports GalriVik

''' <summary>
''' Invoice line option tag. It keeps three sets of values: current, pre-edit (Old) and last
''' accepted (Org). Edits are reported through NotifyPropertyChanged, and the object is copied
''' to and from dtoV_InvoiceItemTags.
''' </summary>
<Serializable()> Public Class V_InvoiceItemTags : Inherits BaseBizDataObject

	#Region "V_InvoiceItemTags Fields"

	        ' Guid to uniquely identify the dto object.
       Private m_DtoGUID As Guid

	' original property holder
	Private m_Dto As dtoV_InvoiceItemTags

	' piblic fields (table props)
	Private m_Invoice_Item_Tags_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Current values. Outside the constructors, the edit methods and AcceptChanges, these are
	''' written only through the property setters so that changes are reported.
	''' </summary>
	Private m_Invoice_Dtl_ID As System.Nullable(Of Decimal)
	Private m_Options_Value_ID As System.Nullable(Of Decimal)
	Private m_Creat_DT As System.Nullable(Of DateTime)
	Private m_Creat_BY As String
	Private m_Mod_DT As System.Nullable(Of DateTime)
	Private m_Mod_BY As String
	Private m_Activ_YN As String
	Private m_Item_ID As System.Nullable(Of Decimal)
	Private m_Options_Value_Name_TX As String
	Private m_Options_Category_ID As System.Nullable(Of Decimal)
	Private m_Options_Category_Name_TX As String
	Private m_Notes_TX As String

	' values before editing
	Private m_OldInvoice_Item_Tags_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Filled by the first BeginEdit of an edit session and read back by CancelEdit.
	''' </summary>
	Private m_OldInvoice_Dtl_ID As System.Nullable(Of Decimal)
	Private m_OldOptions_Value_ID As System.Nullable(Of Decimal)
	Private m_OldCreat_DT As System.Nullable(Of DateTime)
	Private m_OldCreat_BY As String
	Private m_OldMod_DT As System.Nullable(Of DateTime)
	Private m_OldMod_BY As String
	Private m_OldActiv_YN As String
	Private m_OldItem_ID As System.Nullable(Of Decimal)
	Private m_OldOptions_Value_Name_TX As String
	Private m_OldOptions_Category_ID As System.Nullable(Of Decimal)
	Private m_OldOptions_Category_Name_TX As String
	Private m_OldNotes_TX As String

	' original values
	Private m_OrgInvoice_Item_Tags_ID As System.Nullable(Of Decimal)
	''' <summary>
	''' Filled by AcceptChanges and exposed through the Original* properties. They stay empty
	''' until AcceptChanges runs.
	''' </summary>
	Private m_OrgInvoice_Dtl_ID As System.Nullable(Of Decimal)
	Private m_OrgOptions_Value_ID As System.Nullable(Of Decimal)
	Private m_OrgCreat_DT As System.Nullable(Of DateTime)
	Private m_OrgCreat_BY As String
	Private m_OrgMod_DT As System.Nullable(Of DateTime)
	Private m_OrgMod_BY As String
	Private m_OrgActiv_YN As String
	Private m_OrgItem_ID As System.Nullable(Of Decimal)
	Private m_OrgOptions_Value_Name_TX As String
	Private m_OrgOptions_Category_ID As System.Nullable(Of Decimal)
	Private m_OrgOptions_Category_Name_TX As String
	Private m_OrgNotes_TX As String


	' (parent list object)
	<System.Xml.Serialization.XmlIgnore()> Friend m_ParentList As V_InvoiceItemTagsCollection


	#End Region


	#Region "V_InvoiceItemTags Private Methods"

	''' <summary>
	''' Loads the defaults.
	''' </summary>
	Public overrides Sub LoadDefaults()
		' This is set through the property, so it is reported as a change like any user edit.
		Me.Activ_YN = "Y"
	End Sub

	''' <summary>
	'''  Validate by property name
	''' </summary>
	''' <param name="prop">property name</param>
       Protected Overrides Sub Validate(ByVal prop As String)

           ' The base checks run first. The block below then clears and recomputes only this
           ' property's entry, so a category error left over from an earlier value never lingers.
           MyBase.Validate(prop)

           ' check validations for changed property
           If prop = "Options_Category_ID" Then

               m_ErrorList.Remove(prop)

               ' Any NullReferenceException inside this block ends the check without an error
               ' entry, so the tag stays in the list. One example is a parent list whose
               ' ParentInvoiceDtl is Nothing when its Item_ID is read.
               Try
                   ' A tag that is not in a list, or whose list has no DataManager, cannot be
                   ' checked against the item options and is accepted as is.
                   If Not Me.ParentList Is Nothing AndAlso Not Me.ParentList.DataManager Is Nothing Then

                       ' check the options_category in the item options is not a multi-select
                       Dim yObj As New ItemOptionCollection(Me.ParentList.DataManager)

                       ' With no category there is nothing to compare. Because the entry was
                       ' removed above, the property then counts as valid.
                       If Me.Options_Category_ID IsNot Nothing Then
                           ' The option rows are looked up by this tag's category and by the item
                           ' on the parent invoice line, not by this tag's own Item_ID.
                           yObj.Query.SetWhere_Options_Category_ID_Equals(Me.Options_Category_ID)
                           yObj.Query.SetWhere_Item_ID_Equals(Me.ParentList.ParentInvoiceDtl.Item_ID)
                           yObj.LoadDataUsingQuery()
                           ' Only the first returned row decides. If no row comes back, or its
                           ' Multi_Select_YN is anything other than "N", any number of tags from
                           ' the category is allowed.
                           If yObj.Count > 0 AndAlso yObj(0).Multi_Select_YN = "N" Then
                               For Each oTag As V_InvoiceItemTags In Me.ParentList
                                   If Not oTag Is Me Then
                                       ' If either side is Nothing, this comparison gives
                                       ' Nothing, which If treats as False. Tags without a
                                       ' category therefore never clash.
                                       If oTag.Options_Category_ID = Me.Options_Category_ID Then
                                           ' cannot have more than one tag with this options_category
                                           MessageBox.Show(yObj(0).Options_Category_Name_TX + " is not a Multi-Select category. More than one option may not be selected for this category.", "Category not Multi_Select",
                               MessageBoxButtons.OK,
                               MessageBoxIcon.Error)
                                           ' The guard keeps a single entry for this property
                                           ' when Validate runs again on the same object.
                                           If Not m_ErrorList.Contains(prop) Then m_ErrorList.Add(prop, "This item only allows one option from this category.")
                                           ' The tag being validated is the one dropped, so the
                                           ' option chosen earlier stays on the line. The dropped
                                           ' object still carries the error entry.
                                           Me.ParentList.Remove(Me)
                                           ' Leave the loop at once, because the list it walks
                                           ' has just lost an element. The message box is then
                                           ' shown only once.
                                           Exit For
                                       End If
                                   End If
                               Next
                           End If

                       End If
                   End If

               Catch ex As NullReferenceException
                   ' ignore
               End Try
           End If

       End Sub


	''' <summary>
	''' Parameterless constructor for the V_InvoiceItemTags class.
	''' </summary>
	Public Sub New()
		MyBase.New()
		' LoadNew runs before any caller sets properties. Values from an object initializer,
		' as in GetClone, are therefore applied after it.
		LoadNew()
	End Sub


	''' <summary>
	''' Parameterized constructor for the V_InvoiceItemTags class.
	''' </summary>
	Public Sub New(ByVal nInvoice_Item_Tags_ID As System.Nullable(Of Decimal), ByVal nInvoice_Dtl_ID As System.Nullable(Of Decimal), ByVal nOptions_Value_ID As System.Nullable(Of Decimal), ByVal nCreat_DT As System.Nullable(Of DateTime), ByVal nCreat_BY As String, ByVal nMod_DT As System.Nullable(Of DateTime), ByVal nMod_BY As String, ByVal nActiv_YN As String, ByVal nItem_ID As System.Nullable(Of Decimal), ByVal nOptions_Value_Name_TX As String, ByVal nOptions_Category_ID As System.Nullable(Of Decimal), ByVal nOptions_Category_Name_TX As String, ByVal nNotes_TX As String)
		' Fields are written directly. This sends no change notifications, runs no defaults
		' from LoadNew, and leaves the Old and Org holders empty until AcceptChanges is
		' called.
		MyBase.New()
		m_Invoice_Item_Tags_ID = nInvoice_Item_Tags_ID
		m_Invoice_Dtl_ID = nInvoice_Dtl_ID
		m_Options_Value_ID = nOptions_Value_ID
		m_Creat_DT = nCreat_DT
		m_Creat_BY = nCreat_BY
		m_Mod_DT = nMod_DT
		m_Mod_BY = nMod_BY
		m_Activ_YN = nActiv_YN
		m_Item_ID = nItem_ID
		m_Options_Value_Name_TX = nOptions_Value_Name_TX
		m_Options_Category_ID = nOptions_Category_ID
		m_Options_Category_Name_TX = nOptions_Category_Name_TX
		m_Notes_TX = nNotes_TX
	End Sub


	#End Region


	#Region "V_InvoiceItemTags Public Properties"

	''' <summary>
	''' gets or sets parent V_InvoiceItemTags list object.
	''' </summary>
	Public Property ParentList() As V_InvoiceItemTagsCollection
		Get
			Return m_ParentList
		End Get
		Set(value As V_InvoiceItemTagsCollection)
			m_ParentList = value
		End Set
	End Property


	''' <summary>
	''' Call this method to set original values into their holders. 
	''' Child objects/collections will also be asked to do the same.
	''' </summary>
	Public Overrides Sub AcceptChanges()
		' Takes a snapshot of the current values as the new baseline. The base call comes
		' after the copy.
		m_OrgInvoice_Item_Tags_ID = m_Invoice_Item_Tags_ID
		m_OrgInvoice_Dtl_ID = m_Invoice_Dtl_ID
		m_OrgOptions_Value_ID = m_Options_Value_ID
		m_OrgCreat_DT = m_Creat_DT
		m_OrgCreat_BY = m_Creat_BY
		m_OrgMod_DT = m_Mod_DT
		m_OrgMod_BY = m_Mod_BY
		m_OrgActiv_YN = m_Activ_YN
		m_OrgItem_ID = m_Item_ID
		m_OrgOptions_Value_Name_TX = m_Options_Value_Name_TX
		m_OrgOptions_Category_ID = m_Options_Category_ID
		m_OrgOptions_Category_Name_TX = m_Options_Category_Name_TX
		m_OrgNotes_TX = m_Notes_TX
		MyBase.AcceptChanges()
	End Sub


	''' <summary>
	''' Call this method to store values into their temporary holders before editing.
	''' </summary>
	Public Overrides Sub BeginEdit()
		' Only the first BeginEdit of a session takes the snapshot. Nested calls keep the
		' values from before the first one.
		If m_Editing = False Then
			m_OldInvoice_Item_Tags_ID = m_Invoice_Item_Tags_ID
			m_OldInvoice_Dtl_ID = m_Invoice_Dtl_ID
			m_OldOptions_Value_ID = m_Options_Value_ID
			m_OldCreat_DT = m_Creat_DT
			m_OldCreat_BY = m_Creat_BY
			m_OldMod_DT = m_Mod_DT
			m_OldMod_BY = m_Mod_BY
			m_OldActiv_YN = m_Activ_YN
			m_OldItem_ID = m_Item_ID
			m_OldOptions_Value_Name_TX = m_Options_Value_Name_TX
			m_OldOptions_Category_ID = m_Options_Category_ID
			m_OldOptions_Category_Name_TX = m_Options_Category_Name_TX
			m_OldNotes_TX = m_Notes_TX
		End If
		m_Editing = True
	End Sub


	''' <summary>
	''' Call this method to restore values from their temporary holders.
	''' </summary>
	Public Overrides Sub CancelEdit()
		' Fields are restored directly, so views bound to these properties get no change
		' notifications.
		If m_Editing = True Then
			m_Invoice_Item_Tags_ID = m_OldInvoice_Item_Tags_ID
			m_Invoice_Dtl_ID = m_OldInvoice_Dtl_ID
			m_Options_Value_ID = m_OldOptions_Value_ID
			m_Creat_DT = m_OldCreat_DT
			m_Creat_BY = m_OldCreat_BY
			m_Mod_DT = m_OldMod_DT
			m_Mod_BY = m_OldMod_BY
			m_Activ_YN = m_OldActiv_YN
			m_Item_ID = m_OldItem_ID
			m_Options_Value_Name_TX = m_OldOptions_Value_Name_TX
			m_Options_Category_ID = m_OldOptions_Category_ID
			m_Options_Category_Name_TX = m_OldOptions_Category_Name_TX
			m_Notes_TX = m_OldNotes_TX
		End If
		' A new object is taken out of its parent list on cancel even when no edit was in
		' progress, since this check does not depend on m_Editing.
		If m_NewObject = True And Not Me.m_ParentList Is Nothing Then
			Me.m_ParentList.Remove(Me)
		End If
		m_Editing = False
	End Sub


	''' <summary>
	''' Dto Guid to uniquely identify the dto object.
	''' </summary>
	Public Property DtoGUID() As Guid
           Get
               Return m_DtoGUID
           End Get
           Set(value As Guid)
               m_DtoGUID = value
           End Set
	End Property


	''' <summary>
	''' gets or sets the Invoice_Item_Tags_ID.
	''' </summary>
	Public Property Invoice_Item_Tags_ID() As System.Nullable(Of Decimal)

		Get
			If Not m_Invoice_Item_Tags_ID.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Invoice_Item_Tags_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Value.HasValue = True And Not m_Invoice_Item_Tags_ID.HasValue = True Then
				m_Invoice_Item_Tags_ID = Value
				NotifyPropertyChanged("Invoice_Item_Tags_ID")
			Else If m_Invoice_Item_Tags_ID.HasValue = True And Not Value.HasValue = True Then
				m_Invoice_Item_Tags_ID = Value
				NotifyPropertyChanged("Invoice_Item_Tags_ID")
		    ElseIf Value.HasValue = True And m_Invoice_Item_Tags_ID.HasValue = True Then
		        If Not Value.Equals(m_Invoice_Item_Tags_ID) Then
		            m_Invoice_Item_Tags_ID = Value
		            NotifyPropertyChanged("Invoice_Item_Tags_ID")
		        End If
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Invoice_Dtl_ID.
	''' </summary>
	Public Property Invoice_Dtl_ID() As System.Nullable(Of Decimal)

		Get
			If Not m_Invoice_Dtl_ID.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Invoice_Dtl_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Value.HasValue = True And Not m_Invoice_Dtl_ID.HasValue = True Then
				m_Invoice_Dtl_ID = Value
				NotifyPropertyChanged("Invoice_Dtl_ID")
			Else If m_Invoice_Dtl_ID.HasValue = True And Not Value.HasValue = True Then
				m_Invoice_Dtl_ID = Value
				NotifyPropertyChanged("Invoice_Dtl_ID")
		    ElseIf Value.HasValue = True And m_Invoice_Dtl_ID.HasValue = True Then
		        If Not Value.Equals(m_Invoice_Dtl_ID) Then
		            m_Invoice_Dtl_ID = Value
		            NotifyPropertyChanged("Invoice_Dtl_ID")
		        End If
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Options_Value_ID.
	''' </summary>
	Public Property Options_Value_ID() As System.Nullable(Of Decimal)

		Get
			If Not m_Options_Value_ID.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Options_Value_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Value.HasValue = True And Not m_Options_Value_ID.HasValue = True Then
				m_Options_Value_ID = Value
				NotifyPropertyChanged("Options_Value_ID")
			Else If m_Options_Value_ID.HasValue = True And Not Value.HasValue = True Then
				m_Options_Value_ID = Value
				NotifyPropertyChanged("Options_Value_ID")
		    ElseIf Value.HasValue = True And m_Options_Value_ID.HasValue = True Then
		        If Not Value.Equals(m_Options_Value_ID) Then
		            m_Options_Value_ID = Value
		            NotifyPropertyChanged("Options_Value_ID")
		        End If
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Creat_DT.
	''' </summary>
	Public Property Creat_DT() As System.Nullable(Of DateTime)

		Get
			If Not m_Creat_DT.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of DateTime)(m_Creat_DT.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Value.HasValue = True And Not m_Creat_DT.HasValue = True Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
			Else If m_Creat_DT.HasValue = True And Not Value.HasValue = True Then
				m_Creat_DT = Value
				NotifyPropertyChanged("Creat_DT")
		    ElseIf Value.HasValue = True And m_Creat_DT.HasValue = True Then
		        If Not Value.Equals(m_Creat_DT) Then
		            m_Creat_DT = Value
		            NotifyPropertyChanged("Creat_DT")
		        End If
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Creat_BY.
	''' </summary>
	Public Property Creat_BY() As String

		Get
			Return m_Creat_BY
		End Get
		Set(ByVal Value As String)
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Creat_BY) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
			Else If Not String.IsNullOrEmpty(m_Creat_BY) And String.IsNullOrEmpty(Value) Then
				m_Creat_BY = Value
				NotifyPropertyChanged("Creat_BY")
	        ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Creat_BY) AndAlso Value.Equals(m_Creat_BY) = False Then
		        m_Creat_BY = Value
		        NotifyPropertyChanged("Creat_BY")
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Mod_DT.
	''' </summary>
	Public Property Mod_DT() As System.Nullable(Of DateTime)

		Get
			If Not m_Mod_DT.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of DateTime)(m_Mod_DT.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of DateTime))
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Value.HasValue = True And Not m_Mod_DT.HasValue = True Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
			Else If m_Mod_DT.HasValue = True And Not Value.HasValue = True Then
				m_Mod_DT = Value
				NotifyPropertyChanged("Mod_DT")
		    ElseIf Value.HasValue = True And m_Mod_DT.HasValue = True Then
		        If Not Value.Equals(m_Mod_DT) Then
		            m_Mod_DT = Value
		            NotifyPropertyChanged("Mod_DT")
		        End If
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Mod_BY.
	''' </summary>
	Public Property Mod_BY() As String

		Get
			Return m_Mod_BY
		End Get
		Set(ByVal Value As String)
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Mod_BY) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
			Else If Not String.IsNullOrEmpty(m_Mod_BY) And String.IsNullOrEmpty(Value) Then
				m_Mod_BY = Value
				NotifyPropertyChanged("Mod_BY")
	        ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Mod_BY) AndAlso Value.Equals(m_Mod_BY) = False Then
		        m_Mod_BY = Value
		        NotifyPropertyChanged("Mod_BY")
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Activ_YN.
	''' </summary>
	Public Property Activ_YN() As String

		Get
			Return m_Activ_YN
		End Get
		Set(ByVal Value As String)
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Activ_YN) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
			Else If Not String.IsNullOrEmpty(m_Activ_YN) And String.IsNullOrEmpty(Value) Then
				m_Activ_YN = Value
				NotifyPropertyChanged("Activ_YN")
	        ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Activ_YN) AndAlso Value.Equals(m_Activ_YN) = False Then
		        m_Activ_YN = Value
		        NotifyPropertyChanged("Activ_YN")
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Item_ID.
	''' </summary>
	Public Property Item_ID() As System.Nullable(Of Decimal)

		Get
			If Not m_Item_ID.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Item_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Value.HasValue = True And Not m_Item_ID.HasValue = True Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
			Else If m_Item_ID.HasValue = True And Not Value.HasValue = True Then
				m_Item_ID = Value
				NotifyPropertyChanged("Item_ID")
		    ElseIf Value.HasValue = True And m_Item_ID.HasValue = True Then
		        If Not Value.Equals(m_Item_ID) Then
		            m_Item_ID = Value
		            NotifyPropertyChanged("Item_ID")
		        End If
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Options_Value_Name_TX.
	''' </summary>
	Public Property Options_Value_Name_TX() As String

		Get
			Return m_Options_Value_Name_TX
		End Get
		Set(ByVal Value As String)
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Options_Value_Name_TX) Then
				m_Options_Value_Name_TX = Value
				NotifyPropertyChanged("Options_Value_Name_TX")
			Else If Not String.IsNullOrEmpty(m_Options_Value_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Options_Value_Name_TX = Value
				NotifyPropertyChanged("Options_Value_Name_TX")
	        ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Options_Value_Name_TX) AndAlso Value.Equals(m_Options_Value_Name_TX) = False Then
		        m_Options_Value_Name_TX = Value
		        NotifyPropertyChanged("Options_Value_Name_TX")
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Options_Category_ID.
	''' </summary>
	Public Property Options_Category_ID() As System.Nullable(Of Decimal)

		Get
			If Not m_Options_Category_ID.HasValue Then
				Return Nothing
			Else
				Return New System.Nullable(Of Decimal)(m_Options_Category_ID.Value)
			End If
		End Get
		Set(ByVal Value As System.Nullable(Of Decimal))
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Value.HasValue = True And Not m_Options_Category_ID.HasValue = True Then
				m_Options_Category_ID = Value
				NotifyPropertyChanged("Options_Category_ID")
			Else If m_Options_Category_ID.HasValue = True And Not Value.HasValue = True Then
				m_Options_Category_ID = Value
				NotifyPropertyChanged("Options_Category_ID")
		    ElseIf Value.HasValue = True And m_Options_Category_ID.HasValue = True Then
		        If Not Value.Equals(m_Options_Category_ID) Then
		            m_Options_Category_ID = Value
		            NotifyPropertyChanged("Options_Category_ID")
		        End If
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Options_Category_Name_TX.
	''' </summary>
	Public Property Options_Category_Name_TX() As String

		Get
			Return m_Options_Category_Name_TX
		End Get
		Set(ByVal Value As String)
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Options_Category_Name_TX) Then
				m_Options_Category_Name_TX = Value
				NotifyPropertyChanged("Options_Category_Name_TX")
			Else If Not String.IsNullOrEmpty(m_Options_Category_Name_TX) And String.IsNullOrEmpty(Value) Then
				m_Options_Category_Name_TX = Value
				NotifyPropertyChanged("Options_Category_Name_TX")
	        ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Options_Category_Name_TX) AndAlso Value.Equals(m_Options_Category_Name_TX) = False Then
		        m_Options_Category_Name_TX = Value
		        NotifyPropertyChanged("Options_Category_Name_TX")
	        End If
		End Set
	End Property


	''' <summary>
	''' gets or sets the Notes_TX.
	''' </summary>
	Public Property Notes_TX() As String

		Get
			Return m_Notes_TX
		End Get
		Set(ByVal Value As String)
			' if the value held is not equal to the new value then change
			' the value and flag the fact that some value has changed for
			' the object.
			If Not String.IsNullOrEmpty(Value) And String.IsNullOrEmpty(m_Notes_TX) Then
				m_Notes_TX = Value
				NotifyPropertyChanged("Notes_TX")
			Else If Not String.IsNullOrEmpty(m_Notes_TX) And String.IsNullOrEmpty(Value) Then
				m_Notes_TX = Value
				NotifyPropertyChanged("Notes_TX")
	        ElseIf Not String.IsNullOrEmpty(Value) AndAlso Not String.IsNullOrEmpty(m_Notes_TX) AndAlso Value.Equals(m_Notes_TX) = False Then
		        m_Notes_TX = Value
		        NotifyPropertyChanged("Notes_TX")
	        End If
		End Set
	End Property


	''' <summary>
	''' gets the original value of Invoice_Item_Tags_ID.
	''' </summary>
	Public ReadOnly Property OriginalInvoice_Item_Tags_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgInvoice_Item_Tags_ID
		End Get
	End Property


	''' <summary>
	''' gets the original value of Invoice_Dtl_ID.
	''' </summary>
	Public ReadOnly Property OriginalInvoice_Dtl_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgInvoice_Dtl_ID
		End Get
	End Property


	''' <summary>
	''' gets the original value of Options_Value_ID.
	''' </summary>
	Public ReadOnly Property OriginalOptions_Value_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgOptions_Value_ID
		End Get
	End Property


	''' <summary>
	''' gets the original value of Creat_DT.
	''' </summary>
	Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
		Get
			Return m_OrgCreat_DT
		End Get
	End Property


	''' <summary>
	''' gets the original value of Creat_BY.
	''' </summary>
	Public ReadOnly Property OriginalCreat_BY() As String
		Get
			Return m_OrgCreat_BY
		End Get
	End Property


	''' <summary>
	''' gets the original value of Mod_DT.
	''' </summary>
	Public ReadOnly Property OriginalMod_DT() As System.Nullable(Of DateTime)
		Get
			Return m_OrgMod_DT
		End Get
	End Property


	''' <summary>
	''' gets the original value of Mod_BY.
	''' </summary>
	Public ReadOnly Property OriginalMod_BY() As String
		Get
			Return m_OrgMod_BY
		End Get
	End Property


	''' <summary>
	''' gets the original value of Activ_YN.
	''' </summary>
	Public ReadOnly Property OriginalActiv_YN() As String
		Get
			Return m_OrgActiv_YN
		End Get
	End Property


	''' <summary>
	''' gets the original value of Item_ID.
	''' </summary>
	Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgItem_ID
		End Get
	End Property


	''' <summary>
	''' gets the original value of Options_Value_Name_TX.
	''' </summary>
	Public ReadOnly Property OriginalOptions_Value_Name_TX() As String
		Get
			Return m_OrgOptions_Value_Name_TX
		End Get
	End Property


	''' <summary>
	''' gets the original value of Options_Category_ID.
	''' </summary>
	Public ReadOnly Property OriginalOptions_Category_ID() As System.Nullable(Of Decimal)
		Get
			Return m_OrgOptions_Category_ID
		End Get
	End Property


	''' <summary>
	''' gets the original value of Options_Category_Name_TX.
	''' </summary>
	Public ReadOnly Property OriginalOptions_Category_Name_TX() As String
		Get
			Return m_OrgOptions_Category_Name_TX
		End Get
	End Property


	''' <summary>
	''' gets the original value of Notes_TX.
	''' </summary>
	Public ReadOnly Property OriginalNotes_TX() As String
		Get
			Return m_OrgNotes_TX
		End Get
	End Property


	''' <summary>
	''' gets the PkId for primary table.
	''' </summary>
	Public Overrides ReadOnly Property PkId() As Object
		Get
			' This is Nothing until an Invoice_Item_Tags_ID has been assigned.
			Return Invoice_Item_Tags_ID
		End Get
	End Property

	#End Region

	
	#Region "V_InvoiceItemTags Public Methods"

	#Region "Load/Get Dto Methods"

	''' <summary>
	''' Populates the object new values with the Data from the specified dto object.
	''' Child objects/collections will be asked to do the same.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_InvoiceItemTags)

		' Loading from a dto this way always accepts, so the loaded values become the
		' originals.
		LoadDataFromDto(dto, True)

	End Sub


	''' <summary>
	''' Populates the object new values with the Data from the specified dto object.
	''' Child objects/collections will be asked to do the same.
	''' </summary>
	Public Sub LoadDataFromDto(ByVal dto As dtoV_InvoiceItemTags, ByVal Accept As Boolean)

		' The loads go through the property setters between StartDataLoad and EndDataLoad. The
		' setter rules still apply: an empty dto string does not replace a stored Nothing, and
		' the reverse holds too.
		Me.StartDataLoad()
		' The given dto is kept as m_Dto until the next GetDto replaces it. A Nothing dto
		' fails on the next line.
		m_Dto = dto
		Me.DtoGUID = dto.DtoGUID()
		Me.IsDeleted = dto.IsDeleted()
		Me.Invoice_Item_Tags_ID = dto.Invoice_Item_Tags_ID
		Me.Invoice_Dtl_ID = dto.Invoice_Dtl_ID
		Me.Options_Value_ID = dto.Options_Value_ID
		Me.Creat_DT = dto.Creat_DT
		Me.Creat_BY = dto.Creat_BY
		Me.Mod_DT = dto.Mod_DT
		Me.Mod_BY = dto.Mod_BY
		Me.Activ_YN = dto.Activ_YN
		Me.Item_ID = dto.Item_ID
		Me.Options_Value_Name_TX = dto.Options_Value_Name_TX
		Me.Options_Category_ID = dto.Options_Category_ID
		Me.Options_Category_Name_TX = dto.Options_Category_Name_TX
		Me.Notes_TX = dto.Notes_TX
		Me.EndDataLoad()
		' Accepting after EndDataLoad makes the Org values match what was just loaded. Without
		' acceptance the object keeps its earlier baseline and can show as changed.
		If Accept Then
			Me.AcceptChanges()
		End If

		' Child dtos are loaded after this object's own values and after any acceptance.
		LoadDataInChildDtos()

	End Sub


	''' <summary>
	''' Creates and returns a dto object.
	''' </summary>
	Public Function GetDto() As dtoV_InvoiceItemTags

		' create new dto object and load with its local members
		m_Dto = New dtoV_InvoiceItemTags
		' The dto carries the same GUID so it can be matched back to this object.
		m_Dto.DtoGUID = DtoGUID
		m_Dto.IsDeleted = IsDeleted
		' An inserted object is flagged only as inserted. HasChanges is set only for objects
		' that already existed.
		If IsInserted Then
			m_Dto.IsInserted = True
		Else If HasChanges Then
			m_Dto.HasChanges = True
		End If
		m_Dto.Invoice_Item_Tags_ID = Me.Invoice_Item_Tags_ID
		m_Dto.Invoice_Dtl_ID = Me.Invoice_Dtl_ID
		m_Dto.Options_Value_ID = Me.Options_Value_ID
		m_Dto.Creat_DT = Me.Creat_DT
		m_Dto.Creat_BY = Me.Creat_BY
		m_Dto.Mod_DT = Me.Mod_DT
		m_Dto.Mod_BY = Me.Mod_BY
		m_Dto.Activ_YN = Me.Activ_YN
		m_Dto.Item_ID = Me.Item_ID
		m_Dto.Options_Value_Name_TX = Me.Options_Value_Name_TX
		m_Dto.Options_Category_ID = Me.Options_Category_ID
		m_Dto.Options_Category_Name_TX = Me.Options_Category_Name_TX
		m_Dto.Notes_TX = Me.Notes_TX

		' load child data.
		GetChildDtos()

		' Every call builds a new dto and replaces the stored one.
		Return m_Dto

	End Function

	#End Region

	
	''' <summary>
       ''' Clones the new values into a new InvoiceItemTags.
	''' </summary>
	Public Function GetClone() As V_InvoiceItemTags
		    ' The clone gets a new GUID so its dto is not matched to the source object. It
		    ' copies the current values and Invoice_Item_Tags_ID, but not the Old or Org
		    ' values, IsDeleted or ParentList. Because the values go through the setters after
		    ' LoadNew, each one that differs from the defaults is reported as a change.
		    Return New V_InvoiceItemTags() With {
				.DtoGUID = System.Guid.NewGuid(),
				.Invoice_Item_Tags_ID = Me.Invoice_Item_Tags_ID,
				.Invoice_Dtl_ID = Me.Invoice_Dtl_ID,
				.Options_Value_ID = Me.Options_Value_ID,
				.Creat_DT = Me.Creat_DT,
				.Creat_BY = Me.Creat_BY,
				.Mod_DT = Me.Mod_DT,
				.Mod_BY = Me.Mod_BY,
				.Activ_YN = Me.Activ_YN,
				.Item_ID = Me.Item_ID,
				.Options_Value_Name_TX = Me.Options_Value_Name_TX,
				.Options_Category_ID = Me.Options_Category_ID,
				.Options_Category_Name_TX = Me.Options_Category_Name_TX,
				.Notes_TX = Me.Notes_TX
		       }

       End Function


	
	#End Region



End Class
