Imports System.ComponentModel

''' <summary>
''' Compares two items by one property, in the given direction, for BindingListView sorting.
''' </summary>
Public Class SortComparer(Of T)
    Implements IComparer(Of T)

    Private m_PropDesc As PropertyDescriptor
    Private m_Direction As ListSortDirection = ListSortDirection.Ascending

    Public Sub New(ByVal propDesc As PropertyDescriptor, ByVal direction As ListSortDirection)
        m_PropDesc = propDesc
        m_Direction = direction
    End Sub

    Public Function Compare(ByVal x As T, ByVal y As T) As Integer Implements IComparer(Of T).Compare
        Dim xValue As Object = m_PropDesc.GetValue(x)
        Dim yValue As Object = m_PropDesc.GetValue(y)
        Return CompareValues(xValue, yValue, m_Direction)
    End Function

    ''' <summary>
    ''' Nothing is replaced before comparing: by "" when the other value is a String, else by zero
    ''' of the other value's type when that value reads as a number. For example, Nothing against
    ''' "abc" compares "" to "abc", so Nothing sorts first when ascending.
    ''' </summary>
    Private Function CompareValues(ByVal xValue As Object, ByVal yValue As Object, ByVal direction As ListSortDirection) As Integer
        Dim retValue As Integer = 0

        If xValue Is Nothing And TypeOf yValue Is String Then
            xValue = ""
        ElseIf xValue Is Nothing And DataUtils.IsNumber(CStr(yValue)) Then
            xValue = Convert.ChangeType(0D, yValue.GetType())
        End If

        If yValue Is Nothing And TypeOf xValue Is String Then
            yValue = ""
        ElseIf yValue Is Nothing And DataUtils.IsNumber(CStr(xValue)) Then
            yValue = Convert.ChangeType(0D, xValue.GetType())
        End If

        ' If neither value is IComparable, their ToString texts are compared; equal values
        ' give 0.
        If TypeOf xValue Is IComparable Then
            retValue = DirectCast(xValue, IComparable).CompareTo(yValue)
        ElseIf TypeOf yValue Is IComparable Then
            retValue = -DirectCast(yValue, IComparable).CompareTo(xValue)
        ElseIf yValue IsNot Nothing AndAlso Not xValue.Equals(yValue) Then
            retValue = xValue.ToString().CompareTo(yValue.ToString())
        End If

        ' Descending simply negates the ascending result.
        If direction = ListSortDirection.Ascending Then
            Return retValue
        Else
            Return retValue * -1
        End If
    End Function
End Class
