' Describes a scale device and the result of sending one batch item to it. ScaleObject keeps the
' scale code given to its constructor and works out the model, manufacturer and display names from
' it on every read. ScaleSendResult holds a ScaleObject and uses that scale's manufacturer to
' choose how the raw reply from the scale is explained. Scale must be set before
' ExplainedScaleMessage is read for a failed send, because that property reads Scale's
' manufacturer.
Imports System.Net

Public Class ScaleObject
    ''' <summary>
    ''' Set only by the constructor, so the model and manufacturer of a given instance never change
    ''' after it is built.
    ''' </summary>
    Private m_ScaleCode As String
    Private _ingredientsLineLength As Integer?
    Sub New(scaleCode As String)
        m_ScaleCode = scaleCode
    End Sub
    Public Property Name As String
    Public Property Online As Boolean?
    Public Property IPAddress As IPAddress
    Public Property Port As Integer
    Public Property Results As String
    Public Property TotalItems As Integer
    Public Property SentItems As Integer
    Public Property ScaleDeptID As Integer
    Public Property ID As Integer
    Public Property HasError As Boolean?
    Public Property DescriptionLength As Integer
    Public Property ScaleLabelMappings As Dictionary(Of String, String)
    Public Property IngredientsReplaceParams As String

    ''' <summary>
    ''' The setter turns Nothing into 0, so once the property has been assigned it always reads back
    ''' a value. Before any assignment it still returns Nothing, because the backing field starts
    ''' unset.
    ''' </summary>
    Public Property IngredientsLineLength As Integer?
        Get
            Return _ingredientsLineLength
        End Get
        Set(value As Integer?)
            If Not value.HasValue Then
                _ingredientsLineLength = 0
                Return
            End If
            _ingredientsLineLength = value
        End Set
    End Property

    ''' <summary>
    ''' Maps the three states of the nullable Online flag to text, with Nothing shown as "Checking",
    ''' meaning no status is known yet.
    ''' </summary>
    Public ReadOnly Property OnlineText As String
        Get
            If Online IsNot Nothing Then
                If Online Then
                    Return "Online"
                Else
                    Return "Offline"
                End If
            Else
                Return "Checking"
            End If
        End Get
    End Property

    Public ReadOnly Property ScaleModel As ScaleModel
        Get
            ' ToUpper makes the match ignore case, so "mtImpactM" gives ImpactM_MettlerToledo.
            ' Spaces are not trimmed, so " QUANTUM" falls to Unknown. A Nothing code throws here
            ' instead of giving Unknown.
            Select Case m_ScaleCode.ToUpper
                Case "FRESHBASE"
                    Return ScaleModel.FreshBase_MettlerToledo
                Case "HTSERIES"
                    Return ScaleModel.HTSeries_Hobart
                Case "MTIMPACTM"
                    Return ScaleModel.ImpactM_MettlerToledo
                Case "MTIMPACTS"
                    Return ScaleModel.ImpactS_MettlerToledo
                Case "MTUCCW"
                    Return ScaleModel.UCCW_MettlerToledo
                Case "QUANTUM"
                    Return ScaleModel.Quantum_Hobart
                Case Else
                    Return ScaleModel.Unknown
            End Select
        End Get
    End Property

    Public ReadOnly Property ScaleManufacturer As ScaleManufacturer
        Get
            ' Both lists are rebuilt on every read, and ScaleModel is worked out again for each
            ' Contains call. An Unknown model is in neither list and so gives
            ' ScaleManufacturer.Unknown.
            Dim mtModels As New List(Of ScaleModel)
            mtModels.Add(ScaleModel.ImpactM_MettlerToledo)
            mtModels.Add(ScaleModel.ImpactS_MettlerToledo)
            mtModels.Add(ScaleModel.UCCW_MettlerToledo)
            mtModels.Add(ScaleModel.FreshBase_MettlerToledo)
            Dim hoModels As New List(Of ScaleModel)({ScaleModel.Quantum_Hobart, ScaleModel.HTSeries_Hobart})

            If mtModels.Contains(Me.ScaleModel) Then
                Return ScaleManufacturer.MettlerToledo
            ElseIf hoModels.Contains(Me.ScaleModel) Then
                Return ScaleManufacturer.Hobart
            Else
                Return ScaleManufacturer.Unknown
            End If
        End Get
    End Property

    Public ReadOnly Property ModelFriendlyName As String
        Get
            ' Any model not listed here, including Unknown, shows as "Unknown".
            Select Case ScaleModel
                Case ScaleModel.FreshBase_MettlerToledo
                    Return "FreshBase"
                Case ScaleModel.HTSeries_Hobart
                    Return "HT Series"
                Case ScaleModel.ImpactM_MettlerToledo
                    Return "Impact M"
                Case ScaleModel.ImpactS_MettlerToledo
                    Return "Impact S"
                Case ScaleModel.UCCW_MettlerToledo
                    Return "UC-CW"
                Case ScaleModel.Quantum_Hobart
                    Return "Quantum"
                Case Else
                    Return "Unknown"
            End Select
        End Get
    End Property
End Class

''' <summary>
''' Carries the outcome of one send attempt: the item, the scale it went to, the send type, and the
''' scale's raw reply alongside any separate error text.
''' </summary>
Public Class ScaleSendResult
    Public Property Success As Boolean
    Public Property ScaleMessage As String = String.Empty
    Public Property ErrorMessage As String = String.Empty
    Public Property Item As V_ScaleBatchDtl
    Public Property Scale As ScaleObject
    Public Property SendType As SendType

    Public ReadOnly Property ExplainedScaleMessage As String
        Get
            ' A successful send never gets an explanation, even when the scale replied with text.
            If Success Then Return ""
            ' Chr(6) is the ASCII ACK control character. A reply made of only that, or an empty
            ' reply, gets an empty explanation.
            If ScaleMessage = String.Empty OrElse ScaleMessage = Chr(6) Then Return "" ''the scale didn't seem to return anything. often see the unknown command error though

            ' Reads Scale without a null check, so a failed result with no Scale set throws here.
            If Me.Scale.ScaleManufacturer = ScaleManufacturer.MettlerToledo Then
                ' The letters are tested in order from A to M and the first one found wins. A
                ' reply holding both "C" and "A" is explained as an unknown command. The test is
                ' case-sensitive, and the raw reply is put in front of the explanation.
                If ScaleMessage.Contains("A") Then Return ScaleMessage & " Unknown command. The scale could not parse the command. Try resending the batch."
                If ScaleMessage.Contains("B") Then Return ScaleMessage & " Invalid message length. This can be caused by out of range data or invalid characters."
                If ScaleMessage.Contains("C") Then Return ScaleMessage & " Checksum error. The block check character did not match the checksum. Try resending the batch."
                If ScaleMessage.Contains("D") Then Return ScaleMessage & " Invalid character. Verify the information for this record."
                If ScaleMessage.Contains("E") Then Return ScaleMessage & " Item/plu not found. The item/plu number specified is not found."
                If ScaleMessage.Contains("F") Then Return ScaleMessage & " Invalid value for data field. The value specified for a data field was not within the acceptable range for that field."
                If ScaleMessage.Contains("G") Then Return ScaleMessage & " PLU file full. There is no room to insert the PLU record."
                If ScaleMessage.Contains("H") Then Return ScaleMessage & " Internal scale error (file read/write). Try resending the batch."
                If ScaleMessage.Contains("I") Then Return ScaleMessage & " More items than allowed were found in department (duplicate record)."
                If ScaleMessage.Contains("J") Then Return ScaleMessage & " Scale is not available. Try resending the batch."
                If ScaleMessage.Contains("K") Then Return ScaleMessage & " Revision String Not acceptable (indicates data fields are not compatible)."
                If ScaleMessage.Contains("L") Then Return ScaleMessage & " Record locked by scale. Try resending the batch."
                If ScaleMessage.Contains("M") Then Return ScaleMessage & " Virtual memory(PLU And Linked Record files) locked by scale. Try resending the batch."
                ' No known letter was found, so the raw reply is returned unchanged.
                Return ScaleMessage

            ElseIf Me.Scale.ScaleManufacturer = ScaleManufacturer.Hobart Then
                ' Hobart replies are matched after ToUpper, so "ec4" counts as EC4. Unlike the
                ' Mettler Toledo branch, only the explanation is returned, without the raw reply.
                If Not String.IsNullOrEmpty(ScaleMessage) Then
                    Dim upperMessage As String = ScaleMessage.ToUpper
                    ' The codes run from highest to lowest because "EC17" also contains "EC1".
                    ' Testing EC1 first would label EC10 through EC17 as "Record not found". For
                    ' example, "EC12" reaches its own line and returns the response-timeout text.
                    If upperMessage.Contains("EC17") Then Return " Database is full. Try deleting unused items, ingredients, and nutrition facts."
                    If upperMessage.Contains("EC16") Then Return " Database error."
                    If upperMessage.Contains("EC15") Then Return " Commlib error."
                    If upperMessage.Contains("EC14") Then Return " RAM disk error. Your scale is probably full, and can't take more items. Try deleting unused items, ingredients, and nutrition facts."
                    If upperMessage.Contains("EC13") Then Return " Intercharacter timeout."
                    If upperMessage.Contains("EC12") Then Return " Response timeout. The scale may be offline."
                    If upperMessage.Contains("EC11") Then Return " Packet timeout. The scale may be offline."
                    If upperMessage.Contains("EC10") Then Return " Batch timeout. The scale may be offline."
                    If upperMessage.Contains("EC9") Then Return " Bad packet ID."
                    If upperMessage.Contains("EC8") Then Return " Bad packet function code."
                    If upperMessage.Contains("EC7") Then Return " Bad block check. "
                    If upperMessage.Contains("EC6") Then Return " Invalid function code."
                    If upperMessage.Contains("EC5") Then Return " ScaleMaster fatal error. Reboot the scale and try again."
                    If upperMessage.Contains("EC4") Then Return " Record in use. Try again in a few minutes."
                    If upperMessage.Contains("EC3") Then Return " Corrupt record. Try resending the item to the scale."
                    If upperMessage.Contains("EC2") Then Return " File not available."
                    If upperMessage.Contains("EC1") Then Return " Record not found. "
                    If upperMessage.Contains("EC0") Then Return " No errors were returned."
                    ' A Hobart reply with no EC code is passed through unchanged.
                    Return ScaleMessage
                Else
                    Return ScaleMessage
                End If

            Else
                ' When the manufacturer is unknown, the raw reply is returned with no explanation
                ' added.
                Return ScaleMessage
            End If
        End Get
    End Property
End Class
