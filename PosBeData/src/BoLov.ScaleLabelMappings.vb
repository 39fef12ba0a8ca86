' Keeps an in-memory cache of scale label mappings in m_ScaleLabelMappings, guarded by
' m_LockScaleLabelMappings. The cache is filled on first use with active rows.
' ReloadScaleLabelMappings merges rows changed since m_CacheUpdateTime into a copy, then swaps
' that copy in. Readers take a clone under the lock, so callers never edit the shared collection.
Imports PosBeData.Fields
Imports Pos.Web
Imports GalriVik
Imports PosCommon

Partial Public Class BoLov

#Region "Class Level Variables"
#End Region

#Region "ScaleLabelMapping"

   Public Sub ReloadScaleLabelMappings()
      If m_ScaleLabelMappings IsNot Nothing Then
            'load any new item - not just updated items. A new item line may have been added.
            Dim newItems As ScaleLabelMappingCollection
         newItems = m_ScaleLabelMappings.GetClone

         Dim newPartialCollection As New ScaleLabelMappingCollection(Me.m_Datamanager)
         ' Only rows with Mod_DT later than m_CacheUpdateTime are loaded, inactive ones included,
         ' so that deactivations can be applied.
         newPartialCollection.Query.SetWhere_Mod_DT_GreaterThan(Me.m_CacheUpdateTime)
         newPartialCollection.LoadDataUsingQuery()
         If newPartialCollection.Count > 0 Then
            For Each lov As ScaleLabelMapping In newPartialCollection
               Dim matchedItem As ScaleLabelMapping = Nothing
               Dim matchedItems As IEnumerable(Of ScaleLabelMapping)
               matchedItems = From s As ScaleLabelMapping In newItems
                              Where s.Ref_Scale_CD = lov.Ref_Scale_CD _
                                 AndAlso s.Scale_Label_Format_TX = lov.Scale_Label_Format_TX _
                                 Select s

               ' A changed row takes the place of the first cached row with the same scale code
               ' and scale label format, at the same index, so order is kept. If the row is now
               ' inactive, it is only removed.
               If matchedItems IsNot Nothing AndAlso matchedItems.Count > 0 Then
                  matchedItem = matchedItems.ElementAtOrDefault(0)
                  Dim matchedIndex As Int32 = 0
                  matchedIndex = newItems.IndexOf(matchedItem)
                  newItems.RemoveAt(matchedIndex)
                  If lov.Activ_YN = "Y" Then
                     newItems.Insert(matchedIndex, lov)
                  End If
               Else
                  'A new item
                  If lov.Activ_YN = "Y" Then
                     newItems.Insert(newItems.Count, lov)
                  End If
               End If
            Next
         End If

         SyncLock (m_LockScaleLabelMappings)
            ' The merged copy replaces the cache in one reference assignment, so a reader sees
            ' either the old list or the new one.
            Me.m_ScaleLabelMappings = newItems
         End SyncLock

      Else
         SyncLock (m_LockScaleLabelMappings)
            LoadScaleLabelMappings()
         End SyncLock
      End If
   End Sub

   Private Sub LoadScaleLabelMappings()
      Dim l_ScaleLabelMappings As New ScaleLabelMappingCollection(Me.m_Datamanager)
      l_ScaleLabelMappings.Query.SetWhere_Activ_YN_Equals("Y")
      ' New rows added later by a reload are appended at the end, outside this sort order.
      l_ScaleLabelMappings.Query.DataQuery.OrderBy = "Item_Label_Format_TX"
      l_ScaleLabelMappings.LoadDataUsingQuery()
      Me.m_ScaleLabelMappings = l_ScaleLabelMappings
   End Sub


   Public Function GetScaleLabelMappingsNoAll() As ScaleLabelMappingCollection
      SyncLock (m_LockScaleLabelMappings)
         If Me.m_ScaleLabelMappings Is Nothing Then
            LoadScaleLabelMappings()
         End If
         Return m_ScaleLabelMappings.GetClone
      End SyncLock
   End Function
   Public Function GetScaleLabelMappingsDictionaryByScale(scaleCode As String) As Dictionary(Of String, String)
      Dim scaleLabelMappings As ScaleLabelMappingCollection
      SyncLock (m_LockScaleLabelMappings)
         If Me.m_ScaleLabelMappings Is Nothing Then
            LoadScaleLabelMappings()
         End If
         scaleLabelMappings = m_ScaleLabelMappings.GetClone
      End SyncLock

      Dim d As New Dictionary(Of String, String)

      For Each objMapp As ScaleLabelMapping In scaleLabelMappings
         If objMapp.Ref_Scale_CD = scaleCode Then
            Try
               ' Add throws on a duplicate item label format, and the catch skips that row. For
               ' example, if two rows map format A for this scale, the first row's scale format is
               ' kept.
               d.Add(objMapp.Item_Label_Format_TX, objMapp.Scale_Label_Format_TX)
            Catch ex As Exception
            End Try
         End If
      Next
      Return d
   End Function

#End Region

End Class
