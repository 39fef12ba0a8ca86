''' <summary>
''' Kind of manager session. Its name, upper-cased, is stored in ManagerSession.Session_Code_TX;
''' Regular sessions (and uncoded ones) are the ones counted against the manager licences.
''' </summary>
Public Enum SessionType
    Regular
End Enum
