Option Strict On
Option Explicit On

Imports GalriVik

#Region "POS_Ref_PymtQueryHelper class"

''' <summary>
''' Represents POS_Ref_Pymt table database table
''' </summary>
Partial Public Class POS_Ref_PymtQueryHelper
    Inherits BaseQueryHelper

#Region "Constructor"

#End Region

#Region "Private methods"


#End Region

#Region "Public methods"

    ''' <summary>
    ''' The parameterless constructor has an empty body; every filter is added later through the
    ''' SetWhere methods.
    ''' </summary>
    Public Sub New()
    End Sub

#End Region



End Class

#End Region



'*****  End of Query Helper Classes *****
'****************************************
