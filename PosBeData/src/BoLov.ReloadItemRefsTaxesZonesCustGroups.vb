' Refreshes BoLov's cached reference lists (custom records, manufacturing types, nutrition facts,
' item types, customer groups, scale departments, taxes, zones and UPCs) from rows whose Mod_DT is
' later than m_CacheUpdateTime. Each Reload method merges the changed rows into the collection
' returned by GetClone and reassigns its field only once the merge is done, inside that list's own
' SyncLock. A changed row replaces its cached match in place, or removes it when Activ_YN isn't
' "Y". An unmatched row is appended, in some methods only when it is active. When a list was never
' loaded, the method runs the matching full Load method under the same lock instead.
Imports System.Web.Services
Imports PosBeData.IBo
Imports PosBeData.BoExtensions

Partial Public Class BoLov

    ''' <summary>
    ''' Merges Ref_Custom rows changed since m_CacheUpdateTime into a clone of m_Customs and swaps
    ''' the result in under m_LockCustoms. All the other Reload methods below repeat this shape with
    ''' their own collection, key and lock.
    ''' </summary>
    Public Sub ReloadCustoms()

        If m_Customs IsNot Nothing Then
            ' The merge edits this clone, and m_Customs is not reassigned until the loop ends, so
            ' the query and merge run without holding m_LockCustoms.
            Dim oCustoms As RefCustomCollection = m_Customs.GetClone()
            Dim oCol As New RefCustomCollection(m_Datamanager)

            ' Only rows with Mod_DT strictly after m_CacheUpdateTime are loaded. This method reads
            ' that time but never changes it.
            oCol.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCol.LoadDataUsingQuery()

            ' With no changed rows the loop is skipped, but the clone is still assigned to
            ' m_Customs below.
            If oCol.Count > 0 Then

                For Each oRefCustom As RefCustom In oCol
                    ' The loop variable is copied into a local before the query's lambda captures
                    ' it, and the query is fully used within this pass.
                    Dim oIRefC As RefCustom = oRefCustom
                    ' The query is deferred. Count and the index each run it over the clone, and
                    ' both do so before RemoveAt changes the list.
                    Dim oSelectedItems = From s In oCustoms Where s.Ref_Custom_ID = oIRefC.Ref_Custom_ID Select s
                    Dim oItem As RefCustom = Nothing
                    If oSelectedItems IsNot Nothing AndAlso oSelectedItems.Count > 0 Then
                        ' Only the first cached record with this Ref_Custom_ID is replaced or dropped.
                        ' Any later record with the same Ref_Custom_ID stays as it was.
                        oItem = oSelectedItems(0)
                        Dim nIndex As Integer = 0
                        nIndex = oCustoms.IndexOf(oItem)
                        ' Example: the clone holds A(1), B(2), C(3) and a changed B arrives with
                        ' Activ_YN "N". IndexOf gives 1 and B is removed, leaving A, C, and it is
                        ' not put back. Had the changed B been "Y", it would return at index 1,
                        ' keeping the order A, B, C.
                        oCustoms.RemoveAt(nIndex)

                        If oRefCustom.Activ_YN = "Y" Then
                            oCustoms.Insert(nIndex, oRefCustom)
                        End If
                    ElseIf oRefCustom.Activ_YN = "Y" Then
                        ' Inserting at Count appends. With A, C in the clone, a new active D(4)
                        ' lands at index 2, giving A, C, D. A new row that isn't "Y" is skipped.
                        oCustoms.Insert(oCustoms.Count, oRefCustom)
                    End If
                Next
            End If

            ' The lock is held only for the reference swap, not for the database query or the
            ' merge.
            SyncLock m_LockCustoms
                m_Customs = oCustoms
            End SyncLock
        Else
            ' With no cached list there is nothing to merge, so the full LoadCustoms runs, and in
            ' this branch the lock is held for the whole load.
            SyncLock m_LockCustoms
                LoadCustoms()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same clone, merge and swap as ReloadCustoms, matched on Mfg_Type_ID and guarded by
    ''' m_LockMfgTypes.
    ''' </summary>
    Public Sub ReloadRefMfgTypes()

        If m_MfgTypes IsNot Nothing Then
            Dim oMfgTypes As RefMfgTypeCollection = m_MfgTypes.GetClone()
            Dim oCol As New RefMfgTypeCollection(m_Datamanager)

            oCol.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCol.LoadDataUsingQuery()

            If oCol.Count > 0 Then

                For Each oRefMfgTyp As RefMfgType In oCol
                    Dim oIRefT As RefMfgType = oRefMfgTyp
                    ' Only the first cached entry with this Mfg_Type_ID is replaced or dropped.
                    ' Later duplicates stay as they are.
                    Dim oSelectedItems = From s In oMfgTypes Where s.Mfg_Type_ID = oIRefT.Mfg_Type_ID Select s
                    Dim oItem As RefMfgType = Nothing
                    If oSelectedItems IsNot Nothing AndAlso oSelectedItems.Count > 0 Then
                        oItem = oSelectedItems(0)

                        Dim nIndex As Integer = 0
                        nIndex = oMfgTypes.IndexOf(oItem)
                        oMfgTypes.RemoveAt(nIndex)

                        If oRefMfgTyp.Activ_YN = "Y" Then
                            oMfgTypes.Insert(nIndex, oRefMfgTyp)
                        End If
                    Else
                        ' Unlike ReloadCustoms, this branch appends an unmatched row whatever its
                        ' Activ_YN, so a new inactive type still enters the list.
                        oMfgTypes.Insert(oMfgTypes.Count, oRefMfgTyp)
                    End If
                Next
            End If

            SyncLock m_LockMfgTypes
                m_MfgTypes = oMfgTypes
            End SyncLock
        Else
            ' No cached list yet, so the full LoadMfgTypes runs while m_LockMfgTypes is held.
            SyncLock m_LockMfgTypes
                LoadMfgTypes()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same clone, merge and swap as ReloadCustoms, matched on Ref_Nutrition_Facts_ID and guarded by
    ''' m_LockNutriFacts.
    ''' </summary>
    Public Sub ReloadRefNutritionFacts()

        If m_RefNutritionFacts IsNot Nothing Then
            Dim oNutritionFacts As RefNutritionFactsCollection = m_RefNutritionFacts.GetClone()
            Dim oCol As New RefNutritionFactsCollection(m_Datamanager)

            oCol.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCol.LoadDataUsingQuery()

            If oCol.Count > 0 Then

                For Each oNutrifact As RefNutritionFacts In oCol
                    Dim oINutrifact As RefNutritionFacts = oNutrifact
                    ' The match uses Ref_Nutrition_Facts_ID, and only the first cached hit is
                    ' replaced or dropped.
                    Dim oSelectedItems = From s In oNutritionFacts Where s.Ref_Nutrition_Facts_ID = oINutrifact.Ref_Nutrition_Facts_ID Select s

                    Dim oItem As RefNutritionFacts = Nothing
                    If oSelectedItems IsNot Nothing AndAlso oSelectedItems.Count > 0 Then

                        oItem = oSelectedItems(0)

                        Dim nIndex As Integer = 0
                        nIndex = oNutritionFacts.IndexOf(oItem)
                        oNutritionFacts.RemoveAt(nIndex)

                        If oNutrifact.Activ_YN = "Y" Then
                            oNutritionFacts.Insert(nIndex, oNutrifact)
                        End If
                    ElseIf oNutrifact.Activ_YN = "Y" Then
                        ' A new record is appended at the end only when Activ_YN is "Y".
                        oNutritionFacts.Insert(oNutritionFacts.Count, oNutrifact)
                    End If

                Next
            End If

            SyncLock m_LockNutriFacts
                m_RefNutritionFacts = oNutritionFacts
            End SyncLock
        Else
            ' No cached list yet, so the full LoadRefNutriFacts runs while m_LockNutriFacts is
            ' held.
            SyncLock m_LockNutriFacts
                LoadRefNutriFacts()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same clone, merge and swap as ReloadCustoms, matched on Ref_Item_CD and guarded by
    ''' m_LockItemTypes.
    ''' </summary>
    Public Sub ReloadItemTypes()

        If m_ItemTypes IsNot Nothing Then
            Dim oItemTypes As RefItemCollection = m_ItemTypes.GetClone()
            Dim oCol As New RefItemCollection(m_Datamanager)

            oCol.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCol.LoadDataUsingQuery()

            If oCol.Count > 0 Then

                For Each oITempType As RefItem In oCol
                    Dim oIItemType As RefItem = oITempType
                    ' Matching is on Ref_Item_CD. The position found by IndexOf is where an active
                    ' replacement goes back.
                    Dim oSelectedItems = From s In oItemTypes Where s.Ref_Item_CD = oIItemType.Ref_Item_CD Select s
                    Dim oItem As RefItem = Nothing
                    If oSelectedItems IsNot Nothing AndAlso oSelectedItems.Count > 0 Then
                        oItem = oSelectedItems(0)

                        Dim nIndex As Integer = 0
                        nIndex = oItemTypes.IndexOf(oItem)
                        oItemTypes.RemoveAt(nIndex)

                        If oITempType.Activ_YN = "Y" Then
                            oItemTypes.Insert(nIndex, oITempType)
                        End If
                    Else
                        ' Unlike ReloadCustoms, an unmatched item type is appended whatever its
                        ' Activ_YN.
                        oItemTypes.Insert(oItemTypes.Count, oITempType)
                    End If
                Next
            End If

            SyncLock m_LockItemTypes
                m_ItemTypes = oItemTypes
            End SyncLock
        Else
            ' No cached list yet, so the full LoadItemTypes runs while m_LockItemTypes is held.
            SyncLock m_LockItemTypes
                LoadItemTypes()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same clone, merge and swap as ReloadCustoms, matched on Ref_Cust_Group_ID and guarded by
    ''' m_LockRefCustGroups.
    ''' </summary>
    Public Sub ReloadRefCustGroups()

        If m_RefCustGroups IsNot Nothing Then
            Dim oRefCustGroups As RefCustGroupCollection = m_RefCustGroups.GetClone()
            Dim oCol As New RefCustGroupCollection(m_Datamanager)

            oCol.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCol.LoadDataUsingQuery()

            If oCol.Count > 0 Then

                For Each oCustGroup As RefCustGroup In oCol
                    Dim oIRefC As RefCustGroup = oCustGroup
                    ' Matching is on Ref_Cust_Group_ID, and only the first cached hit is replaced
                    ' or dropped.
                    Dim oSelectedItems = From s In oRefCustGroups Where s.Ref_Cust_Group_ID = oIRefC.Ref_Cust_Group_ID Select s

                    Dim oItem As RefCustGroup = Nothing
                    If oSelectedItems IsNot Nothing AndAlso oSelectedItems.Count > 0 Then
                        oItem = oSelectedItems(0)

                        Dim nIndex As Integer = 0
                        nIndex = oRefCustGroups.IndexOf(oItem)
                        oRefCustGroups.RemoveAt(nIndex)

                        If oCustGroup.Activ_YN = "Y" Then
                            oRefCustGroups.Insert(nIndex, oCustGroup)
                        End If
                    ElseIf oCustGroup.Activ_YN = "Y" Then
                        ' A new customer group is appended only when Activ_YN is "Y"; otherwise it
                        ' is ignored.
                        oRefCustGroups.Insert(oRefCustGroups.Count, oCustGroup)
                    End If
                Next
            End If

            SyncLock m_LockRefCustGroups
                m_RefCustGroups = oRefCustGroups
            End SyncLock
        Else
            SyncLock m_LockRefCustGroups
                ' No cached list yet, so the full LoadRefCustGroups runs while m_LockRefCustGroups
                ' is held.
                LoadRefCustGroups()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same clone, merge and swap as ReloadCustoms, matched on Ref_Scale_Dept_ID and guarded by
    ''' m_LockRefScaleDept.
    ''' </summary>
    Public Sub ReloadRefScaleDepts()

        If m_RefScaleDepts IsNot Nothing Then
            Dim oRefScaleDepts As RefScaleDeptCollection = m_RefScaleDepts.GetClone()
            Dim oCol As New RefScaleDeptCollection(m_Datamanager)

            oCol.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCol.LoadDataUsingQuery()

            If oCol.Count > 0 Then

                For Each oScaleDept As RefScaleDept In oCol
                    Dim oIScaleDept As RefScaleDept = oScaleDept
                    ' Matching is on Ref_Scale_Dept_ID, and only the first cached hit is replaced
                    ' or dropped.
                    Dim oSelectedItems = From s In oRefScaleDepts Where s.Ref_Scale_Dept_ID = oIScaleDept.Ref_Scale_Dept_ID Select s

                    Dim oItem As RefScaleDept = Nothing
                    If oSelectedItems IsNot Nothing AndAlso oSelectedItems.Count > 0 Then
                        oItem = oSelectedItems(0)

                        Dim nIndex As Integer = 0
                        nIndex = oRefScaleDepts.IndexOf(oItem)
                        oRefScaleDepts.RemoveAt(nIndex)

                        If oScaleDept.Activ_YN = "Y" Then
                            oRefScaleDepts.Insert(nIndex, oScaleDept)
                        End If
                    ElseIf oScaleDept.Activ_YN = "Y" Then
                        ' A new scale department is appended only when Activ_YN is "Y".
                        oRefScaleDepts.Insert(oRefScaleDepts.Count, oScaleDept)
                    End If
                Next
            End If

            SyncLock m_LockRefScaleDept
                m_RefScaleDepts = oRefScaleDepts
            End SyncLock
        Else
            SyncLock m_LockRefScaleDept
                ' No cached list yet, so the full LoadRefScaleDepts runs while m_LockRefScaleDept
                ' is held.
                LoadRefScaleDepts()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same clone, merge and swap as ReloadCustoms, matched on Tax_Cd and guarded by
    ''' m_LockTaxCodes. A new tax is only added when it is active.
    ''' </summary>
    Public Sub ReloadTaxes()

        If m_TaxCodes IsNot Nothing Then
            Dim oTaxes As TaxCollection = m_TaxCodes.GetClone()
            Dim oCol As New TaxCollection(m_Datamanager)

            oCol.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            ' Inactive taxes are fetched too, so a changed tax that is no longer active
            ' leaves the cache.
            oCol.LoadDataUsingQuery()

            If oCol.Count > 0 Then

                For Each oTax As Tax In oCol
                    Dim oITax As Tax = oTax
                    ' Matching is on Tax_Cd, and only the first cached tax with that code is
                    ' replaced or dropped.
                    Dim oSelectedItems = From s In oTaxes Where s.Tax_Cd = oITax.Tax_Cd Select s

                    Dim oItem As Tax = Nothing
                    If oSelectedItems IsNot Nothing AndAlso oSelectedItems.Count > 0 Then
                        oItem = oSelectedItems(0)

                        Dim nIndex As Integer = 0
                        nIndex = oTaxes.IndexOf(oItem)
                        ' The removal comes before the Activ_YN test, so a changed tax that is
                        ' no longer active leaves the cache.
                        oTaxes.RemoveAt(nIndex)

                        If oTax.Activ_YN = "Y" Then
                            ' An active changed tax goes back at the index it had, so the order of
                            ' the other taxes is kept.
                            oTaxes.Insert(nIndex, oTax)
                        End If
                    ElseIf oTax.Activ_YN = "Y" Then
                        oTaxes.Insert(oTaxes.Count, oTax)
                    End If
                Next
            End If

            SyncLock m_LockTaxCodes
                m_TaxCodes = oTaxes
            End SyncLock
        Else
            SyncLock m_LockTaxCodes
                ' No cached list yet, so the full LoadTaxCodes runs while m_LockTaxCodes is held.
                LoadTaxCodes()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same clone, merge and swap as ReloadCustoms, matched on Ref_Zone_ID and guarded by
    ''' m_LockRefZones.
    ''' </summary>
    Public Sub ReloadRefZones()

        If m_RefZones IsNot Nothing Then
            Dim oRefZones As RefZoneCollection = m_RefZones.GetClone()
            Dim oCol As New RefZoneCollection(m_Datamanager)

            oCol.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCol.LoadDataUsingQuery()

            If oCol.Count > 0 Then

                For Each oZone As RefZone In oCol
                    Dim oIZone As RefZone = oZone
                    ' Matching is on Ref_Zone_ID, and only the first cached hit is replaced or
                    ' dropped.
                    Dim oSelectedItems = From s In oRefZones Where s.Ref_Zone_ID = oIZone.Ref_Zone_ID Select s

                    Dim oItem As RefZone = Nothing
                    If oSelectedItems IsNot Nothing AndAlso oSelectedItems.Count > 0 Then
                        oItem = oSelectedItems(0)

                        Dim nIndex As Integer = 0
                        nIndex = oRefZones.IndexOf(oItem)
                        oRefZones.RemoveAt(nIndex)

                        If oZone.Activ_YN = "Y" Then
                            oRefZones.Insert(nIndex, oZone)
                        End If
                    ElseIf oZone.Activ_YN = "Y" Then
                        ' A new zone is appended only when Activ_YN is "Y".
                        oRefZones.Insert(oRefZones.Count, oZone)
                    End If
                Next
            End If

            SyncLock m_LockRefZones
                m_RefZones = oRefZones
            End SyncLock
        Else
            SyncLock m_LockRefZones
                ' No cached list yet, so the full LoadRefZones runs while m_LockRefZones is held.
                LoadRefZones()
            End SyncLock
        End If
    End Sub

    ''' <summary>
    ''' Same clone, merge and swap as ReloadCustoms, matched on Ref_UPC_CD and guarded by
    ''' m_LockRefUPCs.
    ''' </summary>
    Public Sub ReloadRefUPCs()

        If m_RefUPCs IsNot Nothing Then
            Dim oRefUPCs As RefUPCCollection = m_RefUPCs.GetClone()
            Dim oCol As New RefUPCCollection(m_Datamanager)

            oCol.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCol.LoadDataUsingQuery()

            If oCol.Count > 0 Then

                For Each oUPCs As RefUPC In oCol
                    Dim oIUPCs As RefUPC = oUPCs
                    ' Matching is on Ref_UPC_CD, and only the first cached hit is replaced or
                    ' dropped.
                    Dim oSelectedItems = From s In oRefUPCs Where s.Ref_UPC_CD = oIUPCs.Ref_UPC_CD Select s

                    Dim oItem As RefUPC = Nothing
                    If oSelectedItems IsNot Nothing AndAlso oSelectedItems.Count > 0 Then
                        oItem = oSelectedItems(0)

                        Dim nIndex As Integer = 0
                        nIndex = oRefUPCs.IndexOf(oItem)
                        oRefUPCs.RemoveAt(nIndex)

                        If oUPCs.Activ_YN = "Y" Then
                            oRefUPCs.Insert(nIndex, oUPCs)
                        End If
                    Else
                        ' Unlike ReloadCustoms, an unmatched UPC is appended whatever its
                        ' Activ_YN.
                        oRefUPCs.Insert(oRefUPCs.Count, oUPCs)
                    End If
                Next
            End If

            SyncLock m_LockRefUPCs
                m_RefUPCs = oRefUPCs
            End SyncLock
        Else
            SyncLock m_LockRefUPCs
                ' No cached list yet, so the full LoadRefUPCs runs while m_LockRefUPCs is held.
                LoadRefUPCs()
            End SyncLock
        End If
    End Sub

End Class
