' Caches five lookup lists in memory: scale location types, scale locations, web templates,
' reference scales and scales. Each list has its own lock object and a field that stays Nothing
' until the first getter call. Getters take the lock, load the list on first use and return a
' clone, sometimes with a placeholder row of key 0 inserted at the top. The Reload methods for
' four of the lists fetch only rows modified after m_CacheUpdateTime, merge them into a copy of
' the cached list and then swap the field. GetScalesByStore joins the scale cache with the scale
' location cache.
Imports GalriVik

Partial Public Class BoLov

    'RefScaleLocationType

    Public Function GetRefScaleLocationTypesWithAll() As RefScaleLocationTypeCollection
        ' The lock covers both the first-time load and the clone, so two callers cannot both see
        ' Nothing and load at once, and a clone is never taken from a list that is only partly
        ' filled.
        SyncLock m_LockRefScaleLocationTypes
            If m_RefScaleLocationTypes Is Nothing Then
                LoadRefScaleLocationTypes()
            End If

            ' The placeholder is inserted into the clone, not into m_RefScaleLocationTypes, so
            ' each call returns a list with exactly one extra row and the cache never gains one.
            Dim ScaleLocationTypes = m_RefScaleLocationTypes.GetClone()
            Dim ScaleLocationType As New RefScaleLocationType()
            ' The placeholder has code 0 and goes at index 0, so it is the first entry and is told
            ' apart from real rows by that key.
            ScaleLocationType.Scale_Location_Type_CD = 0
            ScaleLocationType.Name_TX = "All Scale Location Types"
            ScaleLocationType.ValidateAll()
            ScaleLocationTypes.Insert(0, ScaleLocationType)

            Return ScaleLocationTypes
        End SyncLock
    End Function

    ''' <summary>
    ''' Works the same way as GetRefScaleLocationTypesWithAll, but the placeholder row is labelled
    ''' "None" instead of "All Scale Location Types".
    ''' </summary>
    Public Function GetRefScaleLocationTypesNone() As RefScaleLocationTypeCollection
        SyncLock m_LockRefScaleLocationTypes
            If m_RefScaleLocationTypes Is Nothing Then
                LoadRefScaleLocationTypes()
            End If

            Dim ScaleLocationTypes = m_RefScaleLocationTypes.GetClone()
            Dim ScaleLocationType As New RefScaleLocationType()
            ScaleLocationType.Scale_Location_Type_CD = 0
            ScaleLocationType.Name_TX = "None"
            ScaleLocationType.ValidateAll()
            ScaleLocationTypes.Insert(0, ScaleLocationType)

            Return ScaleLocationTypes
        End SyncLock
    End Function

    'ScaleLocation
    ''' <summary>
    ''' Merges recent changes into a copy of the cached list, then swaps the reference in one locked
    ''' assignment. Readers that hold the lock see either the old list or the merged one, never a
    ''' list half merged.
    ''' </summary>
    Public Sub ReloadScaleLocations()
        ' With a cache in place, only changed rows are merged in. With no cache yet, the whole
        ' list is loaded under the lock.
        If Not m_ScaleLocations Is Nothing Then
            Dim oClone = m_ScaleLocations.GetClone()
            Dim oCacheClone As New ScaleLocationCollection(m_Datamanager)
            ' This query has no Activ_YN filter, so rows that were made inactive after
            ' m_CacheUpdateTime come back too. That is how the merge below learns to drop them.
            oCacheClone.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCacheClone.LoadDataUsingQuery()
            If oCacheClone.Count > 0 Then
                For Each newObj In oCacheClone
                    'find object in m_ScaleLocations collection
                    Dim oCurrent = (From s In oClone Where s.Scale_Location_ID = newObj.Scale_Location_ID Select s).FirstOrDefault()
                    'if found replace/remove; else/then add
                    If Not oCurrent Is Nothing Then
                        Dim xInd As Integer = 0
                        xInd = oClone.IndexOf(oCurrent)
                        ' The old row is removed first and the new one goes back at the same
                        ' index, so an updated active row keeps its place. An inactive update is
                        ' removed and not put back. For example, cache [A(1), B(2), C(3)] with
                        ' changes B inactive and D(4) active: B is removed at index 1 giving [A,
                        ' C], then D is appended giving [A, C, D].
                        oClone.RemoveAt(xInd)
                        If newObj.Activ_YN = "Y" Then
                            oClone.Insert(xInd, newObj)
                        End If
                    Else
                        If newObj.Activ_YN = "Y" Then
                            ' An unseen active row is appended at the end, not at its Store_ID,
                            ' Value_TX position, so after reloads the order can differ from a
                            ' fresh load. An unseen inactive row is ignored.
                            oClone.Insert(oClone.Count, newObj)
                        End If
                    End If
                Next
            End If
            ' The merge ran on a private copy, so the lock is held only for this one assignment.
            SyncLock m_LockScaleLocations
                m_ScaleLocations = oClone
            End SyncLock
        Else
            SyncLock m_LockScaleLocations
                ' LoadScaleLocations assigns the field itself, so it runs under the same lock the
                ' getters use.
                LoadScaleLocations()
            End SyncLock
        End If
    End Sub
    Private Sub LoadScaleLocations()
        Dim ScaleLocations As New ScaleLocationCollection(m_Datamanager)
        ' Only active rows are loaded, sorted by Store_ID and then Value_TX. Getters return that
        ' order until a reload appends new rows.
        ScaleLocations.Query.SetWhere_Activ_YN_Equals("Y")
        ScaleLocations.Query.DataQuery.OrderBy = "Store_ID, Value_TX"
        ScaleLocations.LoadDataUsingQuery()
        m_ScaleLocations = ScaleLocations
    End Sub
    Public Function GetScaleLocationsNoAll() As ScaleLocationCollection
        SyncLock m_LockScaleLocations
            If m_ScaleLocations Is Nothing Then
                LoadScaleLocations()
            End If

            ' A clone is returned so that callers who add, remove or reorder items do not change
            ' the shared cache.
            Return m_ScaleLocations.GetClone()
        End SyncLock
    End Function

    ''' <summary>
    ''' Scans a clone of the whole cache and copies the rows whose Store_ID equals storeId into a
    ''' new collection. If no row matches, the result is empty, not Nothing.
    ''' </summary>
    Public Function GetScaleLocationsNoAllPerStore(ByVal storeId As Decimal) As ScaleLocationCollection
        SyncLock m_LockScaleLocations
            If m_ScaleLocations Is Nothing Then
                LoadScaleLocations()
            End If

            Dim aClone As ScaleLocationCollection = m_ScaleLocations.GetClone()
            ' The result is a separate collection built with m_Datamanager, so adding to it leaves
            ' aClone and the cache untouched.
            Dim oColl As New ScaleLocationCollection(m_Datamanager)
            For Each obj In aClone
                If obj.Store_ID = storeId Then
                    oColl.Add(obj)
                End If
            Next
            Return oColl
        End SyncLock
    End Function

    Public Function GetScaleLocationsWithAll() As ScaleLocationCollection
        SyncLock m_LockScaleLocations
            If m_ScaleLocations Is Nothing Then
                LoadScaleLocations()
            End If

            ' Same pattern as the type list: the clone gets a row with Scale_Location_ID 0 and
            ' text "All Scale Locations" at index 0.
            Dim ScaleLocations = m_ScaleLocations.GetClone()
            Dim ScaleLocation As New ScaleLocation()
            ScaleLocation.Scale_Location_ID = 0
            ScaleLocation.Value_TX = "All Scale Locations"
            ScaleLocation.ValidateAll()
            ScaleLocations.Insert(0, ScaleLocation)

            Return ScaleLocations
        End SyncLock
    End Function

    Public Function GetScaleLocationsNone() As ScaleLocationCollection
        SyncLock m_LockScaleLocations
            If m_ScaleLocations Is Nothing Then
                LoadScaleLocations()
            End If

            ' Identical to GetScaleLocationsWithAll except for the "None" label.
            Dim ScaleLocations = m_ScaleLocations.GetClone()
            Dim ScaleLocation As New ScaleLocation()
            ScaleLocation.Scale_Location_ID = 0
            ScaleLocation.Value_TX = "None"
            ScaleLocation.ValidateAll()
            ScaleLocations.Insert(0, ScaleLocation)

            Return ScaleLocations
        End SyncLock
    End Function

    'RefWebTemplate
    ''' <summary>
    ''' Same merge as ReloadScaleLocations, matching on Ref_Web_Template_ID.
    ''' </summary>
    Public Sub ReloadRefWebTemplates()
        ' The field is read before any lock is taken, and the lock is taken only for the swap or
        ' the full load below.
        If Not m_RefWebTemplates Is Nothing Then
            Dim oClone = m_RefWebTemplates.GetClone()
            Dim oCacheClone As New RefWebTemplateCollection(m_Datamanager)
            ' As with scale locations, inactive changed rows are fetched so that they can be
            ' removed from the copy.
            oCacheClone.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCacheClone.LoadDataUsingQuery()
            If oCacheClone.Count > 0 Then
                For Each newObj In oCacheClone
                    'find object in m_RefWebTemplates collection
                    Dim oCurrent = (From s In oClone Where s.Ref_Web_Template_ID = newObj.Ref_Web_Template_ID Select s).FirstOrDefault()
                    'if found replace/remove; else/then add
                    If Not oCurrent Is Nothing Then
                        Dim xInd As Integer = 0
                        xInd = oClone.IndexOf(oCurrent)
                        ' Remove-then-reinsert keeps an updated active template at its old index.
                        ' An inactive one is dropped.
                        oClone.RemoveAt(xInd)
                        If newObj.Activ_YN = "Y" Then
                            oClone.Insert(xInd, newObj)
                        End If
                    Else
                        If newObj.Activ_YN = "Y" Then
                            ' New active templates go to the end, outside the Name_TX order of a
                            ' full load.
                            oClone.Insert(oClone.Count, newObj)
                        End If
                    End If
                Next
            End If
            ' Readers cloning under this lock get either the old reference or the merged one.
            SyncLock m_LockRefWebTemplates
                m_RefWebTemplates = oClone
            End SyncLock
        Else
            SyncLock m_LockRefWebTemplates
                LoadRefWebTemplates()
            End SyncLock
        End If
    End Sub
    Private Sub LoadRefWebTemplates()
        Dim RefWebTemplates As New RefWebTemplateCollection(m_Datamanager)
        RefWebTemplates.Query.SetWhere_Activ_YN_Equals("Y")
        ' A full load gives active templates sorted by Name_TX. The "All" and "None" variants put
        ' their placeholder in front of that order.
        RefWebTemplates.Query.DataQuery.OrderBy = "Name_TX"
        RefWebTemplates.LoadDataUsingQuery()
        m_RefWebTemplates = RefWebTemplates
    End Sub
    Public Function GetRefWebTemplatesNoAll() As RefWebTemplateCollection
        SyncLock m_LockRefWebTemplates
            If m_RefWebTemplates Is Nothing Then
                LoadRefWebTemplates()
            End If

            ' Like the other NoAll getters, it returns a clone with no placeholder row.
            Return m_RefWebTemplates.GetClone()
        End SyncLock
    End Function

    Public Function GetRefWebTemplatesWithAll() As RefWebTemplateCollection
        SyncLock m_LockRefWebTemplates
            If m_RefWebTemplates Is Nothing Then
                LoadRefWebTemplates()
            End If

            Dim RefWebTemplates = m_RefWebTemplates.GetClone()
            Dim RefWebTemplate As New RefWebTemplate()
            ' Ref_Web_Template_ID 0 marks the inserted "All Templates" row. It exists only in this
            ' returned clone.
            RefWebTemplate.Ref_Web_Template_ID = 0
            RefWebTemplate.Name_TX = "All Templates"
            RefWebTemplate.ValidateAll()
            RefWebTemplates.Insert(0, RefWebTemplate)

            Return RefWebTemplates
        End SyncLock
    End Function

    Public Function GetRefWebTemplatesNone() As RefWebTemplateCollection
        SyncLock m_LockRefWebTemplates
            If m_RefWebTemplates Is Nothing Then
                LoadRefWebTemplates()
            End If

            Dim RefWebTemplates = m_RefWebTemplates.GetClone()
            Dim RefWebTemplate As New RefWebTemplate()
            RefWebTemplate.Ref_Web_Template_ID = 0
            ' Same as GetRefWebTemplatesWithAll, labelled "None".
            RefWebTemplate.Name_TX = "None"
            RefWebTemplate.ValidateAll()
            RefWebTemplates.Insert(0, RefWebTemplate)

            Return RefWebTemplates
        End SyncLock
    End Function

    'RefScale
    ''' <summary>
    ''' Same merge as ReloadScaleLocations, matching on Ref_Scale_CD.
    ''' </summary>
    Public Sub ReloadRefScales()
        If Not m_RefScales Is Nothing Then
            Dim oClone = m_RefScales.GetClone()
            Dim oCacheClone As New RefScaleCollection(m_Datamanager)
            ' Rows are fetched by Mod_DT only, so changes to active and to inactive scales both
            ' come back.
            oCacheClone.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCacheClone.LoadDataUsingQuery()
            If oCacheClone.Count > 0 Then
                For Each newObj In oCacheClone
                    'find object in m_RefScales collection
                    Dim oCurrent = (From s In oClone Where s.Ref_Scale_CD = newObj.Ref_Scale_CD Select s).FirstOrDefault()
                    'if found replace/remove; else/then add
                    If Not oCurrent Is Nothing Then
                        Dim xInd As Integer = 0
                        xInd = oClone.IndexOf(oCurrent)
                        ' For a match on Ref_Scale_CD, the old entry is removed and the new one is
                        ' reinserted at the same index only if it is active.
                        oClone.RemoveAt(xInd)
                        If newObj.Activ_YN = "Y" Then
                            oClone.Insert(xInd, newObj)
                        End If
                    Else
                        If newObj.Activ_YN = "Y" Then
                            ' Unmatched active rows are appended, so Name_TX order is not kept
                            ' after a merge.
                            oClone.Insert(oClone.Count, newObj)
                        End If
                    End If
                Next
            End If
            SyncLock m_LockRefScales
                ' The merged copy replaces the cache in one locked assignment.
                m_RefScales = oClone
            End SyncLock
        Else
            SyncLock m_LockRefScales
                LoadRefScales()
            End SyncLock
        End If
    End Sub
    Private Sub LoadRefScales()
        Dim RefScales As New RefScaleCollection(m_Datamanager)
        RefScales.Query.SetWhere_Activ_YN_Equals("Y")
        ' Only active reference scales are loaded, sorted by Name_TX.
        RefScales.Query.DataQuery.OrderBy = "Name_TX"
        RefScales.LoadDataUsingQuery()
        m_RefScales = RefScales
    End Sub
    Public Function GetRefScalesNoAll() As RefScaleCollection
        SyncLock m_LockRefScales
            If m_RefScales Is Nothing Then
                LoadRefScales()
            End If

            ' A clone keeps caller edits out of the shared list.
            Return m_RefScales.GetClone()
        End SyncLock
    End Function

    Public Function GetRefScalesWithAll() As RefScaleCollection
        SyncLock m_LockRefScales
            If m_RefScales Is Nothing Then
                LoadRefScales()
            End If

            Dim RefScales = m_RefScales.GetClone()
            Dim RefScale As New RefScale()
            ' Ref_Scale_CD 0 with "All Scales" is put at index 0 of the clone only.
            RefScale.Ref_Scale_CD = 0
            RefScale.Name_TX = "All Scales"
            RefScale.ValidateAll()
            RefScales.Insert(0, RefScale)

            Return RefScales
        End SyncLock
    End Function

    Public Function GetRefScalesNone() As RefScaleCollection
        SyncLock m_LockRefScales
            If m_RefScales Is Nothing Then
                LoadRefScales()
            End If

            Dim RefScales = m_RefScales.GetClone()
            Dim RefScale As New RefScale()
            RefScale.Ref_Scale_CD = 0
            ' Same as GetRefScalesWithAll except for the "None" text.
            RefScale.Name_TX = "None"
            RefScale.ValidateAll()
            RefScales.Insert(0, RefScale)

            Return RefScales
        End SyncLock
    End Function

    'Scale
    ''' <summary>
    ''' Same merge as ReloadScaleLocations, matching on Scale_ID.
    ''' </summary>
    Public Sub ReloadScales()
        If Not m_Scales Is Nothing Then
            Dim oClone = m_Scales.GetClone()
            Dim oCacheClone As New ScaleCollection(m_Datamanager)
            ' Inactive scales changed since m_CacheUpdateTime come back here so the merge can
            ' remove them.
            oCacheClone.Query.SetWhere_Mod_DT_GreaterThan(m_CacheUpdateTime)
            oCacheClone.LoadDataUsingQuery()
            If oCacheClone.Count > 0 Then
                For Each newObj In oCacheClone
                    'find object in m_Scales collection
                    Dim oCurrent = (From s In oClone Where s.Scale_ID = newObj.Scale_ID Select s).FirstOrDefault()
                    'if found replace/remove; else/then add
                    If Not oCurrent Is Nothing Then
                        Dim xInd As Integer = 0
                        xInd = oClone.IndexOf(oCurrent)
                        ' An updated active scale keeps its index. An inactive one is removed for
                        ' good.
                        oClone.RemoveAt(xInd)
                        If newObj.Activ_YN = "Y" Then
                            oClone.Insert(xInd, newObj)
                        End If
                    Else
                        If newObj.Activ_YN = "Y" Then
                            ' New active scales are appended, not placed in Name_TX order.
                            oClone.Insert(oClone.Count, newObj)
                        End If
                    End If
                Next
            End If
            SyncLock m_LockScales
                ' The swap is the only step done under m_LockScales.
                m_Scales = oClone
            End SyncLock
        Else
            SyncLock m_LockScales
                LoadScales()
            End SyncLock
        End If
    End Sub
    Private Sub LoadScales()
        Dim Scales As New ScaleCollection(m_Datamanager)
        Scales.Query.SetWhere_Activ_YN_Equals("Y")
        ' Only active scales are loaded, sorted by Name_TX.
        Scales.Query.DataQuery.OrderBy = "Name_TX"
        Scales.LoadDataUsingQuery()
        m_Scales = Scales
    End Sub
    Public Function GetScalesNoAll() As ScaleCollection
        SyncLock m_LockScales
            If m_Scales Is Nothing Then
                LoadScales()
            End If

            Return m_Scales.GetClone()
        End SyncLock
    End Function

    Public Function GetScalesWithAll() As ScaleCollection
        SyncLock m_LockScales
            If m_Scales Is Nothing Then
                LoadScales()
            End If

            Dim Scales = m_Scales.GetClone()
            Dim Scale As New Scale()
            ' Scale_ID 0 with "All Scales" leads the clone. The cache itself is unchanged.
            Scale.Scale_ID = 0
            Scale.Name_TX = "All Scales"
            Scale.ValidateAll()
            Scales.Insert(0, Scale)

            Return Scales
        End SyncLock
    End Function

    Public Function GetScalesNone() As ScaleCollection
        SyncLock m_LockScales
            If m_Scales Is Nothing Then
                LoadScales()
            End If

            Dim Scales = m_Scales.GetClone()
            Dim Scale As New Scale()
            Scale.Scale_ID = 0
            ' Same as GetScalesWithAll, labelled "None".
            Scale.Name_TX = "None"
            Scale.ValidateAll()
            Scales.Insert(0, Scale)

            Return Scales
        End SyncLock
    End Function

    ''' <summary>
    ''' Keeps the cached scales whose Scale_Location_ID equals locationId. If none match, an empty
    ''' collection is returned.
    ''' </summary>
    Public Function GetScalesByLocation(ByVal locationId As Integer) As ScaleCollection
        SyncLock m_LockScales
            If m_Scales Is Nothing Then
                LoadScales()
            End If

            Dim cloneScales As ScaleCollection = m_Scales.GetClone()
            ' Unlike the per-store scale location getter, this result collection is built without
            ' m_Datamanager.
            Dim selectedLocationScales As New ScaleCollection
            For Each scale As Scale In cloneScales
                If scale.Scale_Location_ID = locationId Then
                    selectedLocationScales.Add(scale)
                End If
            Next

            Return selectedLocationScales
        End SyncLock
    End Function

    ''' <summary>
    ''' A nested-loop join: each cached scale is checked against every cached active scale location,
    ''' costing scales × locations comparisons. For example, a scale with Scale_Location_ID 7 is
    ''' included for storeId 3 when location 7 has Store_ID 3. Scales whose location is not in the
    ''' active location cache are left out.
    ''' </summary>
    Public Function GetScalesByStore(ByVal storeId As Integer) As ScaleCollection
        SyncLock m_LockScales
            If m_Scales Is Nothing Then
                LoadScales()
            End If

            Dim cloneScales As ScaleCollection = m_Scales.GetClone()
            ' This call takes m_LockScaleLocations while m_LockScales is still held, so this
            ' method nests the two locks in that order.
            Dim cloneLocations As ScaleLocationCollection = GetScaleLocationsNoAll()
            Dim selectedStoreScales As New ScaleCollection()
            For Each scale As Scale In cloneScales
                For Each locat As ScaleLocation In cloneLocations
                    If scale.Scale_Location_ID = locat.Scale_Location_ID Then
                        If locat.Store_ID = storeId Then
                            ' A scale is added once for each matching location entry with the
                            ' right store, so it appears more than once only if the location list
                            ' holds that Scale_Location_ID more than once.
                            selectedStoreScales.Add(scale)
                        End If
                    End If
                Next
            Next

            Return selectedStoreScales
        End SyncLock
    End Function


End Class
