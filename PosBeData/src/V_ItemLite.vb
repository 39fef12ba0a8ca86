Imports GalriVik
Imports PosCommon
Imports System.ComponentModel

''' <summary>
''' Item view business object with current, pre-edit (Old) and accepted (Org) values for each field.
''' It converts to and from dtoV_ItemLite and can clone itself. Property setters raise a change only
''' when the value really differs.
''' </summary>
Public Class V_ItemLite
    Inherits BaseBizDataObject

#Region "   Data Elements"
    ''' <summary>
    ''' Identifies which dto instance this object corresponds to. LoadDataFromDto copies it in,
    ''' GetDto copies it out unchanged, and GetClone gives the copy a new GUID. Within this class
    ''' the field is written only through the DtoGUID setter.
    ''' </summary>
    Private m_DtoGUID As System.Guid
    ''' <summary>
    ''' This holds the last dto loaded by LoadDataFromDto or built by GetDto.
    ''' </summary>
    Private m_Dto As dtoV_ItemLite

    ''' <summary>
    ''' These hold the working values of the 28 data fields: ten nullable decimals, one nullable
    ''' DateTime and seventeen strings. Each field has a twin in the Old snapshot and one in the Org
    ''' values. Adding a field therefore means touching every copy list: the full constructor,
    ''' AcceptChanges, BeginEdit, CancelEdit, the property, the Original property, LoadDataFromDto,
    ''' GetDto and GetClone. A field left out of one list silently drops out of that operation.
    ''' </summary>
    Private m_Item_ID As System.Nullable(Of Decimal)
    Private m_Name_TX As String
    Private m_Ref_Unit_CD As System.Nullable(Of Decimal)
    Private m_Unit_Name_TX As String
    Private m_Tax_YN As String
    Private m_Activ_YN As String
    Private m_Creat_BY As String
    Private m_Creat_DT As System.Nullable(Of DateTime)
    Private m_Mod_BY As String
    Private m_Category_ID As System.Nullable(Of Decimal)
    Private m_Mfg_ID As System.Nullable(Of Decimal)
    Private m_Size_TX As String
    Private m_Primary_UPC_TX As String
    Private m_EBMS_GUID As String
    Private m_EBMS_Item_ID As String
    Private m_PLU_TX As String
    Private m_No_Name_Overwrite_YN As String
    Private m_Price_NR As System.Nullable(Of Decimal)
    Private m_Store_ID As System.Nullable(Of Decimal)
    Private m_Inventory_NR As System.Nullable(Of Decimal)
    Private m_UserID As System.Nullable(Of Decimal)
    Private m_Warehouse_ID As System.Nullable(Of Decimal)
    Private m_Location_ID As System.Nullable(Of Decimal)
    Private m_Ref_Adjust_CD As String
    Private m_UPC1_TX As String
    Private m_UPC2_TX As String
    Private m_UPC3_TX As String
    Private m_Unit_UPC_TX As String

#End Region
#Region "   New Functions"
    ''' <summary>
    ''' GetClone builds its copy through this constructor. The clone therefore starts from whatever
    ''' state LoadNew leaves, and only then receives its values through the setters. Of the two
    ''' constructors, only this one calls LoadNew.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        LoadNew()
    End Sub

    ''' <summary>
    ''' Arguments are matched by position, and seventeen of them are strings. Swapping two string
    ''' arguments still compiles and silently stores values in the wrong fields. DtoGUID, IsDeleted
    ''' and ParentList are not parameters and keep their initial values. The base constructor still
    ''' runs, because Visual Basic inserts an implicit MyBase.New call when none is written.
    ''' </summary>
    Public Sub New( _
        ByVal nItem_ID As System.Nullable(Of Decimal), _
        ByVal nName_TX As String, _
        ByVal nRef_Unit_CD As System.Nullable(Of Decimal), _
        ByVal nUnit_Name_TX As String, _
        ByVal nTax_YN As String, _
        ByVal nActiv_YN As String, _
        ByVal nCreat_BY As String, _
        ByVal nCreat_DT As System.Nullable(Of DateTime), _
        ByVal nMod_BY As String, _
        ByVal nCategory_ID As System.Nullable(Of Decimal), _
        ByVal nMfg_ID As System.Nullable(Of Decimal), _
        ByVal nSize_TX As String, _
        ByVal nPrimary_UPC_TX As String, _
        ByVal nEBMS_GUID As String, _
        ByVal nEBMS_Item_ID As String, _
        ByVal nPLU_TX As String, _
        ByVal nNo_Name_Overwrite_YN As String, _
        ByVal nPrice_NR As System.Nullable(Of Decimal), _
        ByVal nStore_ID As System.Nullable(Of Decimal), _
        ByVal nInventory_NR As System.Nullable(Of Decimal), _
        ByVal nUserID As System.Nullable(Of Decimal), _
        ByVal nWarehouse_ID As System.Nullable(Of Decimal), _
        ByVal nLocation_ID As System.Nullable(Of Decimal), _
        ByVal nRef_Adjust_CD As String, _
        ByVal nUPC1_TX As String, _
        ByVal nUPC2_TX As String, _
        ByVal nUPC3_TX As String, _
        ByVal nUnit_UPC_TX As String)

        ' Fields are set directly, so no change events are raised and AcceptChanges is not called.
        ' LoadNew is not run, unlike in the parameterless constructor. The Original values stay
        ' Nothing until AcceptChanges is called.
        m_Item_ID = nItem_ID
        ' Strings are stored exactly as passed. Passing "" here stores an empty string, whereas
        ' assigning "" through Name_TX to a field holding Nothing would leave Nothing in place.
        ' The two paths can therefore give different results for the same input.
        m_Name_TX = nName_TX
        m_Ref_Unit_CD = nRef_Unit_CD
        m_Unit_Name_TX = nUnit_Name_TX
        m_Tax_YN = nTax_YN
        m_Activ_YN = nActiv_YN
        m_Creat_BY = nCreat_BY
        m_Creat_DT = nCreat_DT
        m_Mod_BY = nMod_BY
        m_Category_ID = nCategory_ID
        m_Mfg_ID = nMfg_ID
        m_Size_TX = nSize_TX
        m_Primary_UPC_TX = nPrimary_UPC_TX
        m_EBMS_GUID = nEBMS_GUID
        m_EBMS_Item_ID = nEBMS_Item_ID
        m_PLU_TX = nPLU_TX
        m_No_Name_Overwrite_YN = nNo_Name_Overwrite_YN
        ' Decimals keep the scale they were passed with. If 2.50 arrives here, a later Price_NR =
        ' 2.5 compares equal and is not stored, so GetDto still sends 2.50.
        m_Price_NR = nPrice_NR
        m_Store_ID = nStore_ID
        m_Inventory_NR = nInventory_NR
        m_UserID = nUserID
        m_Warehouse_ID = nWarehouse_ID
        m_Location_ID = nLocation_ID
        m_Ref_Adjust_CD = nRef_Adjust_CD
        m_UPC1_TX = nUPC1_TX
        m_UPC2_TX = nUPC2_TX
        m_UPC3_TX = nUPC3_TX
        m_Unit_UPC_TX = nUnit_UPC_TX
    End Sub
#End Region
#Region "    Immutable Properties"
#End Region
#Region "   Parent Lists"
    ''' <summary>
    ''' Within this class it is read only by CancelEdit, to drop a new object from its list. While
    ''' it is Nothing, a cancelled new object is not removed from anything.
    ''' </summary>
    Friend m_ParentList As V_ItemLiteCollection
    ''' <summary>
    ''' The property only reads and writes the field; setting it does not add this object to the
    ''' collection. Because the field is Friend, other code in the same assembly can also assign
    ''' m_ParentList directly without going through here.
    ''' </summary>
    Public Property ParentList() As V_ItemLiteCollection
        Get
            Return m_ParentList
        End Get
        Set(ByVal value As V_ItemLiteCollection)
            ' Assigning Nothing means a later CancelEdit removes the object from no list.
            ' Assigning a different list moves the removal to the new list but does not take the
            ' object out of the old one.
            m_ParentList = value
        End Set
    End Property
#End Region
#Region "   Accept/Cancel Current Changes"
    ''' <summary>
    ''' The current values become the Original values before the base class runs its part. The
    ''' BeginEdit snapshot is not touched, so a later CancelEdit inside the same edit still restores
    ''' the pre-edit values.
    ''' </summary>
    Public Overrides Sub AcceptChanges()
        ' Each current field is copied into its Org twin. Afterwards every Original property
        ' equals its current property until a setter or CancelEdit changes the current value. For
        ' example, with Price_NR at 9.99 the call makes OriginalPrice_NR 9.99 as well.
        m_OrgItem_ID = m_Item_ID
        m_OrgName_TX = m_Name_TX
        m_OrgRef_Unit_CD = m_Ref_Unit_CD
        m_OrgUnit_Name_TX = m_Unit_Name_TX
        m_OrgTax_YN = m_Tax_YN
        m_OrgActiv_YN = m_Activ_YN
        m_OrgCreat_BY = m_Creat_BY
        m_OrgCreat_DT = m_Creat_DT
        m_OrgMod_BY = m_Mod_BY
        m_OrgCategory_ID = m_Category_ID
        m_OrgMfg_ID = m_Mfg_ID
        m_OrgSize_TX = m_Size_TX
        m_OrgPrimary_UPC_TX = m_Primary_UPC_TX
        m_OrgEBMS_GUID = m_EBMS_GUID
        m_OrgEBMS_Item_ID = m_EBMS_Item_ID
        m_OrgPLU_TX = m_PLU_TX
        m_OrgNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
        m_OrgPrice_NR = m_Price_NR
        m_OrgStore_ID = m_Store_ID
        m_OrgInventory_NR = m_Inventory_NR
        m_OrgUserID = m_UserID
        m_OrgWarehouse_ID = m_Warehouse_ID
        m_OrgLocation_ID = m_Location_ID
        m_OrgRef_Adjust_CD = m_Ref_Adjust_CD
        m_OrgUPC1_TX = m_UPC1_TX
        m_OrgUPC2_TX = m_UPC2_TX
        m_OrgUPC3_TX = m_UPC3_TX
        m_OrgUnit_UPC_TX = m_Unit_UPC_TX

        ' The base part runs only after every Org field has been updated, so whatever it does
        ' happens with the Original values already matching the current ones.
        MyBase.AcceptChanges()
    End Sub
#End Region
#Region "    Begin/Cancel Edit Support"
    ''' <summary>
    ''' The snapshot taken by BeginEdit is read back only by CancelEdit. Outside an edit these
    ''' fields hold whatever the last BeginEdit copied.
    ''' </summary>
    Private m_OldItem_ID As System.Nullable(Of Decimal)
    Private m_OldName_TX As String
    Private m_OldRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OldUnit_Name_TX As String
    Private m_OldTax_YN As String
    Private m_OldActiv_YN As String
    Private m_OldCreat_BY As String
    Private m_OldCreat_DT As System.Nullable(Of DateTime)
    Private m_OldMod_BY As String
    Private m_OldCategory_ID As System.Nullable(Of Decimal)
    Private m_OldMfg_ID As System.Nullable(Of Decimal)
    Private m_OldSize_TX As String
    Private m_OldPrimary_UPC_TX As String
    Private m_OldEBMS_GUID As String
    Private m_OldEBMS_Item_ID As String
    Private m_OldPLU_TX As String
    Private m_OldNo_Name_Overwrite_YN As String
    Private m_OldPrice_NR As System.Nullable(Of Decimal)
    Private m_OldStore_ID As System.Nullable(Of Decimal)
    Private m_OldInventory_NR As System.Nullable(Of Decimal)
    Private m_OldUserID As System.Nullable(Of Decimal)
    Private m_OldWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OldLocation_ID As System.Nullable(Of Decimal)
    Private m_OldRef_Adjust_CD As String
    Private m_OldUPC1_TX As String
    Private m_OldUPC2_TX As String
    Private m_OldUPC3_TX As String
    Private m_OldUnit_UPC_TX As String

    ''' <summary>
    ''' The snapshot is separate from the Org values, so cancel and accept act on different copies.
    ''' Example: Name_TX is "A" and BeginEdit snaps "A". The user sets "B", and AcceptChanges makes
    ''' OriginalName_TX "B". CancelEdit then puts the current value back to "A", while
    ''' OriginalName_TX stays "B".
    ''' </summary>
    Public Overrides Sub BeginEdit()
        ' Only the first BeginEdit takes the snapshot. Repeated calls before CancelEdit keep the
        ' values from the first call, so a cancel returns to where the outermost edit began.
        If (Not m_Editing) Then
            ' This copy list must mirror the restore list in CancelEdit field for field. A field
            ' copied here but not restored there would keep its edited value after a cancel.
            m_OldItem_ID = m_Item_ID
            m_OldName_TX = m_Name_TX
            m_OldRef_Unit_CD = m_Ref_Unit_CD
            m_OldUnit_Name_TX = m_Unit_Name_TX
            m_OldTax_YN = m_Tax_YN
            m_OldActiv_YN = m_Activ_YN
            m_OldCreat_BY = m_Creat_BY
            m_OldCreat_DT = m_Creat_DT
            m_OldMod_BY = m_Mod_BY
            m_OldCategory_ID = m_Category_ID
            m_OldMfg_ID = m_Mfg_ID
            m_OldSize_TX = m_Size_TX
            m_OldPrimary_UPC_TX = m_Primary_UPC_TX
            m_OldEBMS_GUID = m_EBMS_GUID
            m_OldEBMS_Item_ID = m_EBMS_Item_ID
            m_OldPLU_TX = m_PLU_TX
            m_OldNo_Name_Overwrite_YN = m_No_Name_Overwrite_YN
            m_OldPrice_NR = m_Price_NR
            m_OldStore_ID = m_Store_ID
            m_OldInventory_NR = m_Inventory_NR
            m_OldUserID = m_UserID
            m_OldWarehouse_ID = m_Warehouse_ID
            m_OldLocation_ID = m_Location_ID
            m_OldRef_Adjust_CD = m_Ref_Adjust_CD
            m_OldUPC1_TX = m_UPC1_TX
            m_OldUPC2_TX = m_UPC2_TX
            m_OldUPC3_TX = m_UPC3_TX
            m_OldUnit_UPC_TX = m_Unit_UPC_TX

        End If
        ' This is set even when it was already true, so CancelEdit always sees an edit in progress
        ' after any BeginEdit.
        m_Editing = True
    End Sub

    ''' <summary>
    ''' The fixed order is restore, then the optional removal, then clearing the flag. The restore
    ''' bypasses the setters, so listeners are not told of it. With Price_NR at 10 at BeginEdit and
    ''' 12 set afterwards, CancelEdit leaves 10 in the field, but the last event listeners saw was
    ''' for 12.
    ''' </summary>
    Public Overrides Sub CancelEdit()
        If (m_Editing) Then
            ' Fields are restored directly, not through the properties, so no property change is
            ' raised for the restored values. DtoGUID, IsDeleted and the Original values are not
            ' part of the snapshot and keep their current values.
            m_Item_ID = m_OldItem_ID
            ' Strings come back exactly as snapshotted. A field that held Nothing at BeginEdit
            ' returns to Nothing even if "" was set during the edit.
            m_Name_TX = m_OldName_TX
            m_Ref_Unit_CD = m_OldRef_Unit_CD
            m_Unit_Name_TX = m_OldUnit_Name_TX
            m_Tax_YN = m_OldTax_YN
            m_Activ_YN = m_OldActiv_YN
            m_Creat_BY = m_OldCreat_BY
            ' Creat_DT is restored along with the rest, so a timestamp changed during the edit is
            ' rolled back too.
            m_Creat_DT = m_OldCreat_DT
            m_Mod_BY = m_OldMod_BY
            m_Category_ID = m_OldCategory_ID
            m_Mfg_ID = m_OldMfg_ID
            m_Size_TX = m_OldSize_TX
            m_Primary_UPC_TX = m_OldPrimary_UPC_TX
            m_EBMS_GUID = m_OldEBMS_GUID
            m_EBMS_Item_ID = m_OldEBMS_Item_ID
            m_PLU_TX = m_OldPLU_TX
            m_No_Name_Overwrite_YN = m_OldNo_Name_Overwrite_YN
            ' Decimals return with their snapshotted scale, so 5.00 at BeginEdit comes back as
            ' 5.00 even if 5 was assigned in between.
            m_Price_NR = m_OldPrice_NR
            m_Store_ID = m_OldStore_ID
            m_Inventory_NR = m_OldInventory_NR
            m_UserID = m_OldUserID
            m_Warehouse_ID = m_OldWarehouse_ID
            m_Location_ID = m_OldLocation_ID
            m_Ref_Adjust_CD = m_OldRef_Adjust_CD
            m_UPC1_TX = m_OldUPC1_TX
            m_UPC2_TX = m_OldUPC2_TX
            m_UPC3_TX = m_OldUPC3_TX
            m_Unit_UPC_TX = m_OldUnit_UPC_TX
        End If
        ' This runs whether or not an edit was in progress. A new object that has a parent list is
        ' removed from that list on any CancelEdit call, even one with no BeginEdit before it.
        If (m_NewObject) AndAlso (m_ParentList IsNot Nothing) Then
            ' Remove is called before the editing flag is cleared below. Any code the collection
            ' runs during Remove therefore still finds this object marked as editing. m_NewObject
            ' is not assigned anywhere in this class.
            m_ParentList.Remove(Me)
        End If
        ' Clearing the flag lets the next BeginEdit take a fresh snapshot.
        m_Editing = False
    End Sub
#End Region
#Region "   Property Code for Persistent Properties"
    ''' <summary>
    ''' This setter raises no change event, unlike the data properties. DtoGUID is also outside the
    ''' edit snapshot and the Original values.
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
    ''' Item_ID is also the key that PkId returns, so assigning it changes the reported key at once,
    ''' before any AcceptChanges.
    ''' </summary>
    Public Property Item_ID() As System.Nullable(Of Decimal)
        Get
            ' Nullable getters return Nothing for an empty value, so callers must check HasValue
            ' before reading Value.
            If (Not m_Item_ID.HasValue) Then
                Return Nothing
            Else
                ' A new Nullable is built from the stored value. It carries the same number and
                ' scale, so 7.50 comes back as 7.50.
                Return New System.Nullable(Of Decimal)(m_Item_ID.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            ' notify records whether any branch stored the value, so at most one change is raised
            ' per assignment. Traced cases: Nothing to 5 takes the first branch and 5 to Nothing
            ' the second. 5 to 6 takes the third with a change, 5 to 5 the third with none, and
            ' Nothing to Nothing matches no branch.
            Dim notify As Boolean = False
            ' The first two tests use And rather than AndAlso, so both operands are always
            ' evaluated. Reading HasValue has no side effects, so the outcome is the same as with
            ' AndAlso.
            If (value.HasValue) And (Not m_Item_ID.HasValue) Then
                m_Item_ID = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Item_ID.HasValue) Then
                m_Item_ID = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Item_ID.HasValue) Then
                ' Decimal equality ignores scale. With 1.0 stored, setting 1.00 compares equal, so
                ' the stored 1.0 keeps its scale and no change is raised. A change is raised only
                ' for null to value, value to null, or a different number. All decimal properties
                ' below follow this rule.
                If (Not value.Equals(m_Item_ID.Value)) Then
                    m_Item_ID = value
                    notify = True
                End If
            End If
            ' The change is raised only after the field is stored, so a handler reading Item_ID
            ' sees the new value.
            If (notify) Then NotifyPropertyChanged("Item_ID")
        End Set
    End Property
    Public Property Name_TX() As String
        Get
            ' The getter returns the field unchanged, so an empty name can read back as either
            ' Nothing or "". Which one depends on whether it came from the full constructor, the
            ' setter path or a load. Callers testing for no name need String.IsNullOrEmpty rather
            ' than a comparison with Nothing.
            Return m_Name_TX
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            ' Null and empty count as the same value. Setting "" over Nothing, or Nothing over "",
            ' neither assigns nor raises a change, so the field keeps whichever of the two it
            ' already held. A string of spaces counts as a value. All string properties below
            ' follow this rule.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Name_TX)) Then
                m_Name_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                ' Example: the field holds "Cola" and "" arrives. This branch stores "" rather
                ' than Nothing and raises a change, so the getter afterwards returns an empty
                ' string.
                m_Name_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Name_TX)) Then
                ' This branch is reached only when both strings are non-empty, so value is never
                ' Nothing here. String.Equals compares ordinally and with case, so "abc" to "ABC"
                ' counts as a change.
                If (Not value.Equals(m_Name_TX)) Then
                    m_Name_TX = value
                    notify = True
                End If
            End If
            ' Each setter names itself with a string literal. Renaming the property without
            ' changing this literal would send change events under the old name.
            If (notify) Then NotifyPropertyChanged("Name_TX")
        End Set
    End Property
    ''' <summary>
    ''' Ref_Unit_CD follows the same nullable rule as Item_ID. With 3 stored, assigning 3.000
    ''' compares equal and leaves 3 in place without a change; assigning Nothing clears it and
    ''' raises one.
    ''' </summary>
    Public Property Ref_Unit_CD() As System.Nullable(Of Decimal)
        Get
            If (Not m_Ref_Unit_CD.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Ref_Unit_CD.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_Ref_Unit_CD.HasValue) Then
                m_Ref_Unit_CD = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Ref_Unit_CD.HasValue) Then
                m_Ref_Unit_CD = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Ref_Unit_CD.HasValue) Then
                ' value.Equals receives the decimal boxed, and Nullable.Equals hands it to
                ' Decimal.Equals, which compares by number. So 3 and 3.000 are equal here.
                If (Not value.Equals(m_Ref_Unit_CD.Value)) Then
                    m_Ref_Unit_CD = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Ref_Unit_CD")
        End Set
    End Property
    Public Property Unit_Name_TX() As String
        Get
            Return m_Unit_Name_TX
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            ' No trimming is applied before the comparison. "Box " and "Box" are different values,
            ' and switching between them raises a change.
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                m_Unit_Name_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Unit_Name_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Unit_Name_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Unit_Name_TX)) Then
                If (Not value.Equals(m_Unit_Name_TX)) Then
                    m_Unit_Name_TX = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Unit_Name_TX")
        End Set
    End Property
    ''' <summary>
    ''' Any non-empty string is accepted; nothing limits the value to particular letters. The
    ''' comparison is case sensitive, so replacing "Y" with "y" stores the new text and raises a
    ''' change.
    ''' </summary>
    Public Property Tax_YN() As String
        Get
            Return m_Tax_YN
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Tax_YN)) Then
                m_Tax_YN = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Tax_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Tax_YN = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Tax_YN)) Then
                If (Not value.Equals(m_Tax_YN)) Then
                    m_Tax_YN = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Tax_YN")
        End Set
    End Property
    ''' <summary>
    ''' Like Tax_YN, this flag is free text. Clearing it from "Y" to "" stores the empty string and
    ''' raises a change, while going from "" to Nothing does neither.
    ''' </summary>
    Public Property Activ_YN() As String
        Get
            Return m_Activ_YN
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Activ_YN)) Then
                m_Activ_YN = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Activ_YN)) And (String.IsNullOrEmpty(value)) Then
                m_Activ_YN = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Activ_YN)) Then
                If (Not value.Equals(m_Activ_YN)) Then
                    m_Activ_YN = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Activ_YN")
        End Set
    End Property
    ''' <summary>
    ''' Nothing in the setter treats this field as fixed after creation. It follows the same
    ''' null/empty rule and raises a change like any other field.
    ''' </summary>
    Public Property Creat_BY() As String
        Get
            Return m_Creat_BY
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Creat_BY)) Then
                m_Creat_BY = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Creat_BY)) And (String.IsNullOrEmpty(value)) Then
                m_Creat_BY = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Creat_BY)) Then
                If (Not value.Equals(m_Creat_BY)) Then
                    m_Creat_BY = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Creat_BY")
        End Set
    End Property
    ''' <summary>
    ''' The getter rebuilds the Nullable from the stored DateTime, so the Kind that was stored is
    ''' the Kind returned.
    ''' </summary>
    Public Property Creat_DT() As System.Nullable(Of DateTime)
        Get
            If (Not m_Creat_DT.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of DateTime)(m_Creat_DT.Value)
            End If
        End Get
        Set(value As System.Nullable(Of DateTime))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_Creat_DT.HasValue) Then
                m_Creat_DT = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Creat_DT.HasValue) Then
                m_Creat_DT = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Creat_DT.HasValue) Then
                ' DateTime equality compares ticks only. A value with the same ticks but a
                ' different Kind is treated as unchanged, and the stored Kind is kept.
                If (Not value.Equals(m_Creat_DT.Value)) Then
                    ' Only a difference in ticks reaches this line, and a value one tick away from
                    ' the stored one counts as changed.
                    m_Creat_DT = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Creat_DT")
        End Set
    End Property
    ''' <summary>
    ''' No code in this class fills Mod_BY when other fields change. It is written only by a caller,
    ''' the full constructor, a dto load, CancelEdit, or GetClone on the copy.
    ''' </summary>
    Public Property Mod_BY() As String
        Get
            Return m_Mod_BY
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Mod_BY)) Then
                m_Mod_BY = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Mod_BY)) And (String.IsNullOrEmpty(value)) Then
                m_Mod_BY = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Mod_BY)) Then
                If (Not value.Equals(m_Mod_BY)) Then
                    m_Mod_BY = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Mod_BY")
        End Set
    End Property
    ''' <summary>
    ''' Zero is a value, not an empty state. Assigning 0 over Nothing takes the first branch and
    ''' raises a change, and assigning Nothing over 0 takes the second.
    ''' </summary>
    Public Property Category_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Category_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Category_ID.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_Category_ID.HasValue) Then
                m_Category_ID = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Category_ID.HasValue) Then
                m_Category_ID = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Category_ID.HasValue) Then
                If (Not value.Equals(m_Category_ID.Value)) Then
                    m_Category_ID = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Category_ID")
        End Set
    End Property
    ''' <summary>
    ''' No range check is made, so negative or fractional numbers such as -1 or 2.5 are stored like
    ''' any other number.
    ''' </summary>
    Public Property Mfg_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Mfg_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Mfg_ID.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_Mfg_ID.HasValue) Then
                m_Mfg_ID = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Mfg_ID.HasValue) Then
                m_Mfg_ID = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Mfg_ID.HasValue) Then
                If (Not value.Equals(m_Mfg_ID.Value)) Then
                    m_Mfg_ID = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Mfg_ID")
        End Set
    End Property
    ''' <summary>
    ''' Size_TX is stored as free text under the shared string rule, and its content is not parsed.
    ''' </summary>
    Public Property Size_TX() As String
        Get
            Return m_Size_TX
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Size_TX)) Then
                m_Size_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Size_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Size_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Size_TX)) Then
                If (Not value.Equals(m_Size_TX)) Then
                    m_Size_TX = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Size_TX")
        End Set
    End Property
    ''' <summary>
    ''' The code is compared as text, so leading zeros matter. "0123" and "123" are different
    ''' values, and switching between them raises a change.
    ''' </summary>
    Public Property Primary_UPC_TX() As String
        Get
            Return m_Primary_UPC_TX
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Primary_UPC_TX)) Then
                m_Primary_UPC_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Primary_UPC_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Primary_UPC_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Primary_UPC_TX)) Then
                If (Not value.Equals(m_Primary_UPC_TX)) Then
                    m_Primary_UPC_TX = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Primary_UPC_TX")
        End Set
    End Property
    ''' <summary>
    ''' EBMS_GUID is a String, not a Guid, so the comparison is textual and case sensitive. The same
    ''' GUID written once in upper case and once in lower case counts as a change.
    ''' </summary>
    Public Property EBMS_GUID() As String
        Get
            Return m_EBMS_GUID
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_EBMS_GUID)) Then
                m_EBMS_GUID = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_EBMS_GUID)) And (String.IsNullOrEmpty(value)) Then
                m_EBMS_GUID = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_EBMS_GUID)) Then
                If (Not value.Equals(m_EBMS_GUID)) Then
                    m_EBMS_GUID = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("EBMS_GUID")
        End Set
    End Property
    ''' <summary>
    ''' EBMS_Item_ID is held as text despite its suffix. "7" and "07" are different values here,
    ''' unlike the decimal fields, where 7 and 7.0 compare equal.
    ''' </summary>
    Public Property EBMS_Item_ID() As String
        Get
            Return m_EBMS_Item_ID
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_EBMS_Item_ID)) Then
                m_EBMS_Item_ID = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_EBMS_Item_ID)) And (String.IsNullOrEmpty(value)) Then
                m_EBMS_Item_ID = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_EBMS_Item_ID)) Then
                If (Not value.Equals(m_EBMS_Item_ID)) Then
                    m_EBMS_Item_ID = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("EBMS_Item_ID")
        End Set
    End Property
    ''' <summary>
    ''' PLU_TX is independent of the UPC fields; no setter in this class checks one code against
    ''' another.
    ''' </summary>
    Public Property PLU_TX() As String
        Get
            Return m_PLU_TX
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_PLU_TX)) Then
                m_PLU_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_PLU_TX)) And (String.IsNullOrEmpty(value)) Then
                m_PLU_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_PLU_TX)) Then
                If (Not value.Equals(m_PLU_TX)) Then
                    m_PLU_TX = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("PLU_TX")
        End Set
    End Property
    ''' <summary>
    ''' This class only stores the flag. No code here reads it, so no value it holds blocks a
    ''' Name_TX assignment.
    ''' </summary>
    Public Property No_Name_Overwrite_YN() As String
        Get
            Return m_No_Name_Overwrite_YN
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_No_Name_Overwrite_YN)) Then
                m_No_Name_Overwrite_YN = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN)) And (String.IsNullOrEmpty(value)) Then
                m_No_Name_Overwrite_YN = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_No_Name_Overwrite_YN)) Then
                If (Not value.Equals(m_No_Name_Overwrite_YN)) Then
                    m_No_Name_Overwrite_YN = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("No_Name_Overwrite_YN")
        End Set
    End Property
    ''' <summary>
    ''' Worked case: with 4.50 stored, assigning 4.5 compares equal, so 4.50 stays and no change is
    ''' raised. Assigning 4.51 differs, so it is stored and raises a change for Price_NR.
    ''' </summary>
    Public Property Price_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Price_NR.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Price_NR.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_Price_NR.HasValue) Then
                m_Price_NR = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Price_NR.HasValue) Then
                m_Price_NR = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Price_NR.HasValue) Then
                If (Not value.Equals(m_Price_NR.Value)) Then
                    m_Price_NR = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Price_NR")
        End Set
    End Property
    ''' <summary>
    ''' Store_ID follows the same nullable rule, and no lookup is made on the number.
    ''' </summary>
    Public Property Store_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Store_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Store_ID.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_Store_ID.HasValue) Then
                m_Store_ID = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Store_ID.HasValue) Then
                m_Store_ID = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Store_ID.HasValue) Then
                If (Not value.Equals(m_Store_ID.Value)) Then
                    m_Store_ID = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Store_ID")
        End Set
    End Property
    ''' <summary>
    ''' Zero and negative quantities are plain values here. Going from 0 to Nothing raises a change,
    ''' as does going from Nothing to 0, while 0 to 0.00 raises none.
    ''' </summary>
    Public Property Inventory_NR() As System.Nullable(Of Decimal)
        Get
            If (Not m_Inventory_NR.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Inventory_NR.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_Inventory_NR.HasValue) Then
                m_Inventory_NR = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Inventory_NR.HasValue) Then
                m_Inventory_NR = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Inventory_NR.HasValue) Then
                If (Not value.Equals(m_Inventory_NR.Value)) Then
                    m_Inventory_NR = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Inventory_NR")
        End Set
    End Property
    ''' <summary>
    ''' UserID is a nullable decimal, separate from the Creat_BY and Mod_BY strings, and no code
    ''' here keeps them in step.
    ''' </summary>
    Public Property UserID() As System.Nullable(Of Decimal)
        Get
            If (Not m_UserID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_UserID.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_UserID.HasValue) Then
                m_UserID = value
                notify = True
            ElseIf (Not value.HasValue) And (m_UserID.HasValue) Then
                m_UserID = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_UserID.HasValue) Then
                If (Not value.Equals(m_UserID.Value)) Then
                    m_UserID = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("UserID")
        End Set
    End Property
    ''' <summary>
    ''' Warehouse_ID follows the same rule as the other nullable decimals, so 12 replacing 12.0 is
    ''' not a change.
    ''' </summary>
    Public Property Warehouse_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Warehouse_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Warehouse_ID.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_Warehouse_ID.HasValue) Then
                m_Warehouse_ID = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Warehouse_ID.HasValue) Then
                m_Warehouse_ID = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Warehouse_ID.HasValue) Then
                If (Not value.Equals(m_Warehouse_ID.Value)) Then
                    m_Warehouse_ID = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Warehouse_ID")
        End Set
    End Property
    ''' <summary>
    ''' Location_ID is stored independently of Warehouse_ID, and no check ties the two numbers
    ''' together.
    ''' </summary>
    Public Property Location_ID() As System.Nullable(Of Decimal)
        Get
            If (Not m_Location_ID.HasValue) Then
                Return Nothing
            Else
                Return New System.Nullable(Of Decimal)(m_Location_ID.Value)
            End If
        End Get
        Set(value As System.Nullable(Of Decimal))
            Dim notify As Boolean = False
            If (value.HasValue) And (Not m_Location_ID.HasValue) Then
                m_Location_ID = value
                notify = True
            ElseIf (Not value.HasValue) And (m_Location_ID.HasValue) Then
                m_Location_ID = value
                notify = True
            ElseIf (value.HasValue) AndAlso (m_Location_ID.HasValue) Then
                If (Not value.Equals(m_Location_ID.Value)) Then
                    m_Location_ID = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Location_ID")
        End Set
    End Property
    ''' <summary>
    ''' Unlike Ref_Unit_CD, this code is a string. "1" and "01" differ here, while 1 and 1.0 compare
    ''' equal for Ref_Unit_CD.
    ''' </summary>
    Public Property Ref_Adjust_CD() As String
        Get
            Return m_Ref_Adjust_CD
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Ref_Adjust_CD)) Then
                m_Ref_Adjust_CD = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Ref_Adjust_CD)) And (String.IsNullOrEmpty(value)) Then
                m_Ref_Adjust_CD = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Ref_Adjust_CD)) Then
                If (Not value.Equals(m_Ref_Adjust_CD)) Then
                    m_Ref_Adjust_CD = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Ref_Adjust_CD")
        End Set
    End Property
    ''' <summary>
    ''' The three numbered UPC fields are set independently. The same text may sit in UPC1_TX,
    ''' UPC2_TX, UPC3_TX and Primary_UPC_TX at once, and no setter checks for duplicates.
    ''' </summary>
    Public Property UPC1_TX() As String
        Get
            Return m_UPC1_TX
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_UPC1_TX)) Then
                m_UPC1_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_UPC1_TX)) And (String.IsNullOrEmpty(value)) Then
                m_UPC1_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_UPC1_TX)) Then
                If (Not value.Equals(m_UPC1_TX)) Then
                    m_UPC1_TX = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("UPC1_TX")
        End Set
    End Property
    ''' <summary>
    ''' Assigning "" clears only this slot; the remaining UPC fields do not shift to fill it.
    ''' </summary>
    Public Property UPC2_TX() As String
        Get
            Return m_UPC2_TX
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_UPC2_TX)) Then
                m_UPC2_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_UPC2_TX)) And (String.IsNullOrEmpty(value)) Then
                m_UPC2_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_UPC2_TX)) Then
                If (Not value.Equals(m_UPC2_TX)) Then
                    m_UPC2_TX = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("UPC2_TX")
        End Set
    End Property
    ''' <summary>
    ''' Setting UPC3_TX does not touch Primary_UPC_TX, which is a separate field with its own
    ''' setter.
    ''' </summary>
    Public Property UPC3_TX() As String
        Get
            Return m_UPC3_TX
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_UPC3_TX)) Then
                m_UPC3_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_UPC3_TX)) And (String.IsNullOrEmpty(value)) Then
                m_UPC3_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_UPC3_TX)) Then
                If (Not value.Equals(m_UPC3_TX)) Then
                    m_UPC3_TX = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("UPC3_TX")
        End Set
    End Property
    ''' <summary>
    ''' Unit_UPC_TX is the last property in the declaration order that every copy list follows.
    ''' Keeping the same order in each list makes a field left out of one list easier to spot.
    ''' </summary>
    Public Property Unit_UPC_TX() As String
        Get
            Return m_Unit_UPC_TX
        End Get
        Set(value As String)
            Dim notify As Boolean = False
            If (Not String.IsNullOrEmpty(value)) And (String.IsNullOrEmpty(m_Unit_UPC_TX)) Then
                m_Unit_UPC_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(m_Unit_UPC_TX)) And (String.IsNullOrEmpty(value)) Then
                m_Unit_UPC_TX = value
                notify = True
            ElseIf (Not String.IsNullOrEmpty(value)) AndAlso (Not String.IsNullOrEmpty(m_Unit_UPC_TX)) Then
                If (Not value.Equals(m_Unit_UPC_TX)) Then
                    m_Unit_UPC_TX = value
                    notify = True
                End If
            End If
            If (notify) Then NotifyPropertyChanged("Unit_UPC_TX")
        End Set
    End Property
#End Region
#Region "   Original Values for Persistent Properties"
    ''' <summary>
    ''' These hold the values as of the last AcceptChanges, and are Nothing before the first call.
    ''' Only AcceptChanges writes them; CancelEdit and the property setters leave them alone.
    ''' </summary>
    Private m_OrgItem_ID As System.Nullable(Of Decimal)
    Private m_OrgName_TX As String
    Private m_OrgRef_Unit_CD As System.Nullable(Of Decimal)
    Private m_OrgUnit_Name_TX As String
    Private m_OrgTax_YN As String
    Private m_OrgActiv_YN As String
    Private m_OrgCreat_BY As String
    Private m_OrgCreat_DT As System.Nullable(Of DateTime)
    Private m_OrgMod_BY As String
    Private m_OrgCategory_ID As System.Nullable(Of Decimal)
    Private m_OrgMfg_ID As System.Nullable(Of Decimal)
    Private m_OrgSize_TX As String
    Private m_OrgPrimary_UPC_TX As String
    Private m_OrgEBMS_GUID As String
    Private m_OrgEBMS_Item_ID As String
    Private m_OrgPLU_TX As String
    Private m_OrgNo_Name_Overwrite_YN As String
    Private m_OrgPrice_NR As System.Nullable(Of Decimal)
    Private m_OrgStore_ID As System.Nullable(Of Decimal)
    Private m_OrgInventory_NR As System.Nullable(Of Decimal)
    Private m_OrgUserID As System.Nullable(Of Decimal)
    Private m_OrgWarehouse_ID As System.Nullable(Of Decimal)
    Private m_OrgLocation_ID As System.Nullable(Of Decimal)
    Private m_OrgRef_Adjust_CD As String
    Private m_OrgUPC1_TX As String
    Private m_OrgUPC2_TX As String
    Private m_OrgUPC3_TX As String
    Private m_OrgUnit_UPC_TX As String

    ''' <summary>
    ''' The Original getters return the Org field directly, without the rebuild the current getters
    ''' do, and the value is the same. Comparing an Original property with its current one shows
    ''' what changed since the last AcceptChanges, keeping in mind that 4.5 and 4.50 compare equal.
    ''' </summary>
    Public ReadOnly Property OriginalItem_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgItem_ID
        End Get
    End Property
    Public ReadOnly Property OriginalName_TX() As String
        Get
            Return m_OrgName_TX
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Unit_CD() As System.Nullable(Of Decimal)
        Get
            Return m_OrgRef_Unit_CD
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_Name_TX() As String
        Get
            Return m_OrgUnit_Name_TX
        End Get
    End Property
    Public ReadOnly Property OriginalTax_YN() As String
        Get
            Return m_OrgTax_YN
        End Get
    End Property
    Public ReadOnly Property OriginalActiv_YN() As String
        Get
            Return m_OrgActiv_YN
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_BY() As String
        Get
            Return m_OrgCreat_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCreat_DT() As System.Nullable(Of DateTime)
        Get
            Return m_OrgCreat_DT
        End Get
    End Property
    Public ReadOnly Property OriginalMod_BY() As String
        Get
            Return m_OrgMod_BY
        End Get
    End Property
    Public ReadOnly Property OriginalCategory_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgCategory_ID
        End Get
    End Property
    Public ReadOnly Property OriginalMfg_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgMfg_ID
        End Get
    End Property
    Public ReadOnly Property OriginalSize_TX() As String
        Get
            Return m_OrgSize_TX
        End Get
    End Property
    Public ReadOnly Property OriginalPrimary_UPC_TX() As String
        Get
            Return m_OrgPrimary_UPC_TX
        End Get
    End Property
    Public ReadOnly Property OriginalEBMS_GUID() As String
        Get
            Return m_OrgEBMS_GUID
        End Get
    End Property
    Public ReadOnly Property OriginalEBMS_Item_ID() As String
        Get
            Return m_OrgEBMS_Item_ID
        End Get
    End Property
    Public ReadOnly Property OriginalPLU_TX() As String
        Get
            Return m_OrgPLU_TX
        End Get
    End Property
    Public ReadOnly Property OriginalNo_Name_Overwrite_YN() As String
        Get
            Return m_OrgNo_Name_Overwrite_YN
        End Get
    End Property
    ''' <summary>
    ''' After a load with Accept False, OriginalPrice_NR keeps the earlier accepted price while
    ''' Price_NR shows the loaded one. For example, with 4.00 accepted and 4.25 in the dto, they
    ''' read 4.00 and 4.25.
    ''' </summary>
    Public ReadOnly Property OriginalPrice_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgPrice_NR
        End Get
    End Property
    Public ReadOnly Property OriginalStore_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgStore_ID
        End Get
    End Property
    Public ReadOnly Property OriginalInventory_NR() As System.Nullable(Of Decimal)
        Get
            Return m_OrgInventory_NR
        End Get
    End Property
    Public ReadOnly Property OriginalUserID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgUserID
        End Get
    End Property
    Public ReadOnly Property OriginalWarehouse_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgWarehouse_ID
        End Get
    End Property
    Public ReadOnly Property OriginalLocation_ID() As System.Nullable(Of Decimal)
        Get
            Return m_OrgLocation_ID
        End Get
    End Property
    Public ReadOnly Property OriginalRef_Adjust_CD() As String
        Get
            Return m_OrgRef_Adjust_CD
        End Get
    End Property
    Public ReadOnly Property OriginalUPC1_TX() As String
        Get
            Return m_OrgUPC1_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUPC2_TX() As String
        Get
            Return m_OrgUPC2_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUPC3_TX() As String
        Get
            Return m_OrgUPC3_TX
        End Get
    End Property
    Public ReadOnly Property OriginalUnit_UPC_TX() As String
        Get
            Return m_OrgUnit_UPC_TX
        End Get
    End Property
#End Region
#Region "   Public Properties"
    ''' <summary>
    ''' Item_ID is boxed; this returns Nothing when Item_ID has no value.
    ''' </summary>
    Public Overrides ReadOnly Property PkId() As Object
        Get
            ' The key is read through the current Item_ID, not OriginalItem_ID, so a change to
            ' Item_ID that has not been accepted already shows here.
            Return Item_ID
        End Get
    End Property
#End Region
#Region "   Dto Dataload and Retrieval"
    ''' <summary>
    ''' This overload always accepts the loaded values as the Original values.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_ItemLite)
        ' This calls the two-argument overload with True, so a dto loaded this way leaves the
        ' current and Original values equal.
        LoadDataFromDto(dto, True)
    End Sub
    ''' <summary>
    ''' dto must not be Nothing, since its DtoGUID is read first. Values go through the property
    ''' setters, so the null/empty and decimal-scale rules apply. For example, a dto holding "" for
    ''' a field that is Nothing here leaves it Nothing.
    ''' </summary>
    Public Overloads Sub LoadDataFromDto(ByVal dto As dtoV_ItemLite, ByVal Accept As Boolean)
        ' Every field assignment sits between StartDataLoad and EndDataLoad. A new field belongs
        ' inside this pair too, ahead of the accept step.
        StartDataLoad()
        ' The dto reference itself is kept. GetDto later replaces it with a newly built dto.
        m_Dto = dto
        ' The GUID and deleted flag are taken from the dto before any field value.
        Me.DtoGUID = dto.DtoGUID
        Me.IsDeleted = dto.IsDeleted
        ' Each field is assigned through its setter. A dto value equal to the current one changes
        ' nothing, and a decimal differing only in scale keeps the current scale: with 3.0 held
        ' and 3.00 in the dto, the field stays 3.0.
        Me.Item_ID = dto.Item_ID
        Me.Name_TX = dto.Name_TX
        Me.Ref_Unit_CD = dto.Ref_Unit_CD
        Me.Unit_Name_TX = dto.Unit_Name_TX
        Me.Tax_YN = dto.Tax_YN
        Me.Activ_YN = dto.Activ_YN
        Me.Creat_BY = dto.Creat_BY
        Me.Creat_DT = dto.Creat_DT
        Me.Mod_BY = dto.Mod_BY
        Me.Category_ID = dto.Category_ID
        Me.Mfg_ID = dto.Mfg_ID
        Me.Size_TX = dto.Size_TX
        Me.Primary_UPC_TX = dto.Primary_UPC_TX
        Me.EBMS_GUID = dto.EBMS_GUID
        Me.EBMS_Item_ID = dto.EBMS_Item_ID
        Me.PLU_TX = dto.PLU_TX
        Me.No_Name_Overwrite_YN = dto.No_Name_Overwrite_YN
        Me.Price_NR = dto.Price_NR
        Me.Store_ID = dto.Store_ID
        Me.Inventory_NR = dto.Inventory_NR
        Me.UserID = dto.UserID
        Me.Warehouse_ID = dto.Warehouse_ID
        Me.Location_ID = dto.Location_ID
        Me.Ref_Adjust_CD = dto.Ref_Adjust_CD
        Me.UPC1_TX = dto.UPC1_TX
        Me.UPC2_TX = dto.UPC2_TX
        Me.UPC3_TX = dto.UPC3_TX
        ' This is the last of the 28 field assignments, all made before EndDataLoad.
        Me.Unit_UPC_TX = dto.Unit_UPC_TX
        ' EndDataLoad runs before AcceptChanges, so the accept step sees the load already closed.
        EndDataLoad()

        ' With Accept, the loaded values become the Original values. Without it, the Original
        ' values keep the earlier snapshot, so current and Original values can differ after the
        ' load.
        If (Accept) Then
            ' Me.AcceptChanges dispatches to the override above, which fills the Org values and
            ' then calls the base.
            Me.AcceptChanges()
        End If
        ' Child dtos are loaded after the accept step, whichever way Accept went.
        LoadDataInChildDtos()
    End Sub
    ''' <summary>
    ''' Nothing here calls AcceptChanges, so building a dto does not move the current values into
    ''' the Original ones.
    ''' </summary>
    Public Function GetDto() As dtoV_ItemLite
        ' Each call builds a new dto and replaces the stored reference. A dto handed out earlier
        ' is not changed by later edits to this object.
        m_Dto = New dtoV_ItemLite
        ' The dto carries the same DtoGUID, so loading it back with LoadDataFromDto keeps the same
        ' identity.
        m_Dto.DtoGUID = Me.DtoGUID
        ' IsDeleted goes across as it stands, independent of the inserted or changed flag set
        ' next.
        m_Dto.IsDeleted = Me.IsDeleted
        ' Inserted takes precedence. An inserted object sets only IsInserted, and HasChanges stays
        ' at the dto's default even if fields changed afterwards.
        If (Me.IsInserted) Then
            ' Example: an inserted object with edited fields yields IsInserted True and HasChanges
            ' at the dto default. An object that is not inserted but has changes yields HasChanges
            ' True, and one that is neither sets neither flag.
            m_Dto.IsInserted = True
        ElseIf (Me.HasChanges) Then
            m_Dto.HasChanges = True
        End If
        ' Current values are sent, not the Original ones.
        m_Dto.Item_ID = Item_ID
        m_Dto.Name_TX = Name_TX
        m_Dto.Ref_Unit_CD = Ref_Unit_CD
        m_Dto.Unit_Name_TX = Unit_Name_TX
        m_Dto.Tax_YN = Tax_YN
        m_Dto.Activ_YN = Activ_YN
        m_Dto.Creat_BY = Creat_BY
        m_Dto.Creat_DT = Creat_DT
        m_Dto.Mod_BY = Mod_BY
        m_Dto.Category_ID = Category_ID
        m_Dto.Mfg_ID = Mfg_ID
        m_Dto.Size_TX = Size_TX
        m_Dto.Primary_UPC_TX = Primary_UPC_TX
        m_Dto.EBMS_GUID = EBMS_GUID
        m_Dto.EBMS_Item_ID = EBMS_Item_ID
        m_Dto.PLU_TX = PLU_TX
        m_Dto.No_Name_Overwrite_YN = No_Name_Overwrite_YN
        m_Dto.Price_NR = Price_NR
        m_Dto.Store_ID = Store_ID
        m_Dto.Inventory_NR = Inventory_NR
        m_Dto.UserID = UserID
        m_Dto.Warehouse_ID = Warehouse_ID
        m_Dto.Location_ID = Location_ID
        m_Dto.Ref_Adjust_CD = Ref_Adjust_CD
        m_Dto.UPC1_TX = UPC1_TX
        m_Dto.UPC2_TX = UPC2_TX
        m_Dto.UPC3_TX = UPC3_TX
        ' All 28 fields are copied, the same set that LoadDataFromDto reads. GetDto followed by
        ' LoadDataFromDto on another object therefore carries every field across, subject to that
        ' object's setter rules.
        m_Dto.Unit_UPC_TX = Unit_UPC_TX
        ' This runs after m_Dto has been replaced by the new dto and all its fields are filled.
        GetChildDtos()
        Return m_Dto
    End Function
    ''' <summary>
    ''' Only current values are copied. The clone gets a fresh DtoGUID, and IsDeleted, the Original
    ''' values, the edit snapshot and ParentList are not carried over. The clone is therefore not in
    ''' this object's list, and a CancelEdit on it cannot remove this object. Values go through the
    ''' setters, so the clone raises a change for each field that actually changes from its
    ''' new-object state.
    ''' </summary>
    Public Function GetClone() As V_ItemLite
        ' The copy is created with the parameterless constructor, so LoadNew runs for it before
        ' any value is set.
        Dim v_ItemLite = New V_ItemLite()
        ' A new GUID ensures the clone and this object never share a DtoGUID.
        v_ItemLite.DtoGUID = System.Guid.NewGuid()
        ' Values pass through the clone's setters one by one, in the same order as in
        ' LoadDataFromDto. Fields that are Nothing, or equal to the clone's starting state, raise
        ' nothing.
        v_ItemLite.Item_ID = Me.Item_ID
        v_ItemLite.Name_TX = Me.Name_TX
        v_ItemLite.Ref_Unit_CD = Me.Ref_Unit_CD
        v_ItemLite.Unit_Name_TX = Me.Unit_Name_TX
        v_ItemLite.Tax_YN = Me.Tax_YN
        v_ItemLite.Activ_YN = Me.Activ_YN
        v_ItemLite.Creat_BY = Me.Creat_BY
        v_ItemLite.Creat_DT = Me.Creat_DT
        v_ItemLite.Mod_BY = Me.Mod_BY
        v_ItemLite.Category_ID = Me.Category_ID
        v_ItemLite.Mfg_ID = Me.Mfg_ID
        v_ItemLite.Size_TX = Me.Size_TX
        v_ItemLite.Primary_UPC_TX = Me.Primary_UPC_TX
        v_ItemLite.EBMS_GUID = Me.EBMS_GUID
        v_ItemLite.EBMS_Item_ID = Me.EBMS_Item_ID
        v_ItemLite.PLU_TX = Me.PLU_TX
        v_ItemLite.No_Name_Overwrite_YN = Me.No_Name_Overwrite_YN
        v_ItemLite.Price_NR = Me.Price_NR
        v_ItemLite.Store_ID = Me.Store_ID
        v_ItemLite.Inventory_NR = Me.Inventory_NR
        v_ItemLite.UserID = Me.UserID
        v_ItemLite.Warehouse_ID = Me.Warehouse_ID
        v_ItemLite.Location_ID = Me.Location_ID
        v_ItemLite.Ref_Adjust_CD = Me.Ref_Adjust_CD
        v_ItemLite.UPC1_TX = Me.UPC1_TX
        v_ItemLite.UPC2_TX = Me.UPC2_TX
        v_ItemLite.UPC3_TX = Me.UPC3_TX
        ' This is the last copied field. Unlike GetDto, no inserted or changed state is set on the
        ' clone here.
        v_ItemLite.Unit_UPC_TX = Me.Unit_UPC_TX

        ' GetClone does not call AcceptChanges, so the copied values are not made the clone's
        ' Original values here.
        Return v_ItemLite
    End Function
#End Region
End Class
