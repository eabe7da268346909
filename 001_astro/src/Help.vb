''' <summary>
''' Opens online help pages with Process.Start, passing the address and a second argument.
''' DisplayHelp opens the planisphere help page. Any failure goes to messaging.UtlErr, which shows a
''' fatal-error message box naming the method.
''' </summary>
Public Class Help
  
    Public Sub DisplayHelp()

        Try
            InvokePlanisphereHelp()
        Catch ex As Exception
            messaging.UtlErr(ex.Message, System.Reflection.MethodInfo.GetCurrentMethod.Name)
        End Try

    End Sub

    Public Sub InvokeGarvaTiaWebSite()

        On Error GoTo ErrHandler
        Process.Start("www.starchartmaker.example", 1)
        Exit Sub

ErrHandler: messaging.UtlErr(Err.Description, "InvokeGarvaTiaWebSite")
        Exit Sub
    End Sub

    Public Sub InvokePlanisphereHelp()

        On Error GoTo ErrHandler
        Process.Start("www.starchartmaker.example/onlineHelp/AWBplanispherev100", 1)
        Exit Sub

ErrHandler: messaging.UtlErr(Err.Description, "InvokePlanisphereHelp")
        Exit Sub
    End Sub

End Class
