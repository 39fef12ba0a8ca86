' Declares the contract for business list objects: Update, ForceUpdate and LoadDataWithDetails
' overloads keyed by no id, a decimal id, a string id or a pair of decimals, each mirrored by a
' Local variant. It also declares SetLocalDBConn, which takes an IDBConn, and ToDataTable, which
' returns the list's contents as a DataTable. Implementers must supply every overload.
Imports System.Data.Common
Public Interface IBizList

    Sub Update()

    Sub Update(ByVal id As Decimal)

    Sub Update(ByVal id As String)

    Sub Update(ByVal Id As Decimal, ByVal mId As Decimal)

    Sub ForceUpdate()

    Sub ForceUpdate(ByVal id As Decimal)

    Sub ForceUpdate(ByVal id As String)

    Sub ForceUpdate(ByVal Id As Decimal, ByVal mId As Decimal)

    Sub LoadDataWithDetails(ByVal id As Decimal)
    ''' <summary>
    ''' This overload lets a caller pass a missing id; implementers decide what that means.
    ''' </summary>
    Sub LoadDataWithDetails(ByVal id As Nullable(Of Decimal))
    Sub LoadDataWithDetails(ByVal id As String)
    Sub LoadDataWithDetails(ByVal strVal As String, ByVal id As Decimal)

    Sub SetLocalDBConn(ByVal conn As IDBConn)


    Sub UpdateLocal()

    Sub UpdateLocal(ByVal id As Decimal)

    Sub UpdateLocal(ByVal id As String)

    Sub UpdateLocal(ByVal Id As Decimal, ByVal mId As Decimal)

    Sub ForceUpdateLocal()

    Sub ForceUpdateLocal(ByVal id As Decimal)

    Sub ForceUpdateLocal(ByVal id As String)

    Sub ForceUpdateLocal(ByVal Id As Decimal, ByVal mId As Decimal)

    Sub LoadLocalDataWithDetails(ByVal id As Decimal)

    Sub LoadLocalDataWithDetails(ByVal id As String)

    Sub LoadLocalDataWithDetails(ByVal strVal As String, ByVal id As Decimal)

    Function ToDataTable() As DataTable
End Interface
