''' <summary>
''' Shows error and notice dialogs through MsgBox. UtlErr restores the default cursor and wraps the
''' error text and the calling method's name in a fixed preamble. It then passes them to VALRILINMsg
''' as a FatalError, which picks the icon by type (Critical for fatal, Exclamation for errors and
''' warnings, Information for info) and titles the box with a fixed prefix plus any given suffix.
''' VALRILINMsgOK takes the caller's button style and returns the clicked button as a Short.
''' </summary>
Public Class messaging

    Public Enum msgType
        Info
        Warning
        Errors
        FatalError
    End Enum

    Public Shared Sub UtlErr(ByVal pErr As String, ByVal pMethod As String)

        Dim strExtra As String = ""
        Cursor.Current = Cursors.Default

        strExtra = vbCrLf & vbCrLf & pErr & vbCrLf & vbCrLf & _
                              "Caught in method: " & pMethod

        VALRILINMsg("The following unexpected error has occurred:" & strExtra, "ERROR", msgType.FatalError)
    End Sub

    Public Shared Sub VALRILINMsg(ByVal pMsg As String, Optional ByVal pTitle As String = "", Optional ByVal pType As msgType = msgType.Errors)
        Dim str As String

        If pTitle = "" Then str = "VALRILINPlanisphere" Else str = "VALRILINPlanisphere" & " - " & pTitle

        Select Case pType
            Case msgType.FatalError
                MsgBox(pMsg, MsgBoxStyle.Critical, str)
            Case msgType.Errors
                MsgBox(pMsg, MsgBoxStyle.Exclamation, str)
            Case msgType.Warning
                MsgBox(pMsg, MsgBoxStyle.Exclamation, str)
            Case msgType.Info
                MsgBox(pMsg, MsgBoxStyle.Information, str)
        End Select

    End Sub

    Public Shared Function VALRILINMsgOK(ByVal pMsg As String, ByVal pStyle As MsgBoxStyle, Optional ByVal pTitle As String = "") As Short
        Dim str As String

        ' This title prefix differs from the one VALRILINMsg uses.
        If pTitle = "" Then str = "AstroWorkBench" Else str = "AstroWorkBench" & " - " & pTitle

        VALRILINMsgOK = CShort(MsgBox(pMsg, pStyle, str))

    End Function

End Class
