''' <summary>
''' One message of the licence mailslot, as frmLicense sends them: time stamp (yyyyMMddHHmmss),
''' user, computer, slot id and "logon|date of logon" or "logoff", separated by NUL.
''' </summary>
Public Class clsLicense

    Public strSlotID As String = ""
    Public strUserName As String = ""
    Public strCompName As String = ""
    Public strAction As String = ""
    Public dtLoggedOn As Date

    Public Sub ParseMessage(ByVal ByteArray() As Byte)
        Dim arrParts() As String = Split(System.Text.Encoding.Default.GetString(ByteArray), vbNullChar)
        ReDim Preserve arrParts(4)

        strUserName = arrParts(1) & ""
        strCompName = arrParts(2) & ""
        strSlotID = arrParts(3) & ""
        Dim arrAction() As String = Split(arrParts(4) & "", "|")
        strAction = arrAction(0)

        ' A logon names the time of the logon; otherwise the message's own time stamp is used.
        If UBound(arrAction) > 0 AndAlso IsDate(arrAction(1)) Then
            dtLoggedOn = CDate(arrAction(1))
        Else
            Date.TryParseExact(arrParts(0) & "", "yyyyMMddHHmmss", Nothing, Globalization.DateTimeStyles.None, dtLoggedOn)
        End If
    End Sub

End Class
