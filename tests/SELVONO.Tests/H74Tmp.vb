Public Class H74Tmp
    <Fact>
    Public Sub Probe()
        Dim log As New List(Of String)
        Dim u As New OnlineUpdateTests
        u.NoNewerVersionIsSaidAndNothingToUpdate()
        u.Dispose()
        Dim err = ""
        Dim boxes = Answering(Sub()
                              Try
                                  Dim d As New DashboardTests
                                  log.Add("ctor key=" & If(globalConfig.GetCurrentActivateKey, "(nothing)"))
                                  Dim frm As New frmLogin
                                  frm.Show()
                                  WaitUntil(Function() frm.btnLogon.Enabled OrElse Application.OpenForms.OfType(Of frmActivate).Any, 20)
                                  log.Add("edition=" & frm.lblCurrentEdition.Text)
                              Catch ex As Exception
                                  err = ex.Message
                              End Try
                              For Each a In Application.OpenForms.OfType(Of frmActivate).ToList : a.Close() : Next
                          End Sub)
        log.Add("err=" & err)
        log.Add("boxes=" & String.Join(" / ", boxes))
        Assert.True(False, String.Join(" | ", log))
    End Sub
End Class
