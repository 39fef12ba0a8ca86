''' <summary>
''' Lets an object supply the Oracle command that selects its data.
''' </summary>
Public Interface IQuery
    Function GetSelectCommand() As Devart.Data.Oracle.OracleCommand
End Interface
