' Declares a connection wrapper that exposes a generic DbConnection and its current transaction,
' begin, commit and rollback, pool clearing and a login check.
Imports System.Data.SqlClient
Public Interface IDBConn
    Function GetConn() As System.Data.Common.DbConnection
    Property ConnTrans() As System.Data.Common.DbTransaction

    Sub BeginTransaction()

    Sub CommitTransaction()

    Sub RollBackTransaction()

    Sub ClearConnectionPool()

    Function isLoginValid() As Boolean
End Interface
