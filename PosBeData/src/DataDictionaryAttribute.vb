''' <summary>
''' Marks a business object property with its data dictionary text (a description of the column,
''' often empty). It only describes the property; nothing checks the value.
''' </summary>
<AttributeUsage(AttributeTargets.Property)>
Public Class DataDictionaryAttribute
    Inherits Attribute

    Private m_Description As String

    Public Sub New(ByVal description As String)
        m_Description = description
    End Sub

    Public ReadOnly Property Description As String
        Get
            Return m_Description
        End Get
    End Property
End Class
