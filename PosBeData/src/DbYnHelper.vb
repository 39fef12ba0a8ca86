''' <summary>
''' Converts between Boolean values and the single-letter flags stored in the database, Y and N,
''' plus A and D in the four-letter variant. The lenient functions trim the text and ignore case,
''' and they treat Nothing as false. The strict functions need an exact, case-sensitive match and
''' throw ArgumentException for anything else. ToYN writes Y or N, and YANDToYN or YANDToYNStrict
''' fold A into Y and D into N.
''' </summary>
Public Module DbYnHelper

  Public Class DB_YN
    Public Const Y As String = "Y"
    Public Const N As String = "N"
    Public Const A As String = "A"
    Public Const D As String = "D"
  End Class

  ''' <summary>
  ''' A null Boolean is written as Y, so an unknown flag is stored as set.
  ''' </summary>
  Public Function ToYN(ByVal [bool] As Boolean?) As String
    If [bool] IsNot Nothing Then
      If [bool] Then
        Return DB_YN.Y
      Else
        Return DB_YN.N
      End If
    Else
      ' treat null as true
      Return DB_YN.Y
    End If
  End Function

  Public Function YANDToYN(ByVal [yand] As String) As String
    Return ToYN(FromYAND([yand]))
  End Function

  Public Function YANDToYNStrict(ByVal [yand] As String) As String
    Return ToYN(FromYANDStrict([yand]))
  End Function

  Public Function FromYN(ByVal [yn] As String) As Boolean
    If [yn] IsNot Nothing Then
      ' " y " is trimmed and upper-cased to match Y. Any other text, including N, gives False.
      Return ([yn].Trim().ToUpper() = DB_YN.Y.Trim().ToUpper())
    Else
      Return False ' when default value was used
    End If
  End Function

  Public Function FromYNStrict(ByVal [yn] As String) As Boolean
    ' Select Case on strings compares exactly here, so a lowercase "y" or a padded value throws
    ' instead of matching.
    Select Case [yn]
      Case DB_YN.Y
        Return True
      Case DB_YN.N
        Return False
      Case Else
        Throw New ArgumentException(
            String.Format("Argument provided was {0}, which is not ""{1}"" or ""{2}"".",
                          If([yn] Is Nothing, "Nothing", String.Format("""{0}""", [yn])),
                          DB_YN.Y, DB_YN.N), "yn")
    End Select
  End Function

  Public Function FromYAND(ByVal [yand] As String) As Boolean
    If [yand] IsNot Nothing Then
      Dim yes As Boolean = ([yand].Trim().ToUpper() = DB_YN.Y.Trim().ToUpper())
      Dim all As Boolean = ([yand].Trim().ToUpper() = DB_YN.A.Trim().ToUpper())
      ' Both Y and A count as true. Any other value, including D, is false.
      Return (yes OrElse all)
    Else
      Return False ' when default value was used
    End If
  End Function

  Public Function FromYANDStrict(ByVal [yand] As String) As Boolean
    Select Case [yand]
      Case DB_YN.Y, DB_YN.A
        Return True
      Case DB_YN.N, DB_YN.D
        Return False
      Case Else
        Throw New ArgumentException(
            String.Format("Argument provided was {0}, which is not ""{1}"", ""{2}"", ""{3}"", or {4}.",
                          If([yand] Is Nothing, "Nothing", String.Format("""{0}""", [yand])),
                          DB_YN.Y, DB_YN.A, DB_YN.N, DB_YN.D), "yand")
    End Select
  End Function

End Module
