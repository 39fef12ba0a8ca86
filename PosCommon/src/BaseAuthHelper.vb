Imports Pos.Common.Model.Domain
Imports Pos.Common.SrvFramework.Entities

Public MustInherit Class BaseAuthHelper
    ''' <summary>
    ''' Succeeds only when the pass key is valid and then the register/store check passes; the
    ''' register/store check runs only after a valid pass key.
    ''' </summary>
    Public Function IsCriteriaValid(pc As PosUpdateCriteria) As Boolean
        Dim bRet = False
        bRet = IsPassKeyValid(pc)
        If bRet Then
            bRet = IsRegStoreIPValid(pc.RegNo, pc.StoreId)
            If Not bRet Then
                ' Only a register/store failure is reported here; an invalid pass key returns
                ' False without calling SendError.
                SendError("Invalid Store/IP! " & pc.StoreId & " / " & pc.RegNo)
            End If
        End If
        Return bRet
    End Function

    Public MustOverride Function IsPassKeyValid(puc As PosUpdateCriteria) As Boolean
    Protected MustOverride Function IsRegStoreIPValid(RegNo As Integer, StoreId As Integer) As Boolean
    Public MustOverride Sub SendError(msg As String)

End Class
