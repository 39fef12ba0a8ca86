' Holds a database connection and one SQLite command per row operation for this BaseQuery
' subclass.
Imports System.Data.SQLite
Imports GalriVik

Partial Friend Class daoLocalItem
    Inherits BaseQuery
    ''' <summary>
    ''' Typed as the IDBConn interface rather than a concrete SQLite connection.
    ''' </summary>
    Private dl As IDBConn
    Private cmdSelect As SQLiteCommand
    Private cmdInsert As SQLiteCommand
    Private cmdUpdate As SQLiteCommand
    Private cmdDelete As SQLiteCommand
    Private cmdForceUpdate As SQLiteCommand
    Private cmdReReadRow As SQLiteCommand
End Class
