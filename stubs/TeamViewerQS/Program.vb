' Stands in for TeamViewer QuickSupport: a small window saying what it stands in for and showing this
' machine's name. No remote session is offered.
Module Program

    Sub Main()
        Application.EnableVisualStyles()
        Dim frm As New Form With {.Text = "TeamViewer QuickSupport (stand-in)", .ClientSize = New Size(420, 170),
                                  .FormBorderStyle = FormBorderStyle.FixedDialog, .MaximizeBox = False,
                                  .StartPosition = FormStartPosition.CenterScreen}
        Dim lblInfo As New Label With {.Location = New Point(12, 12), .Size = New Size(396, 64),
            .Text = "This window stands in for TeamViewer QuickSupport, the remote support tool SELVONO starts " &
                    "from its program folder. It opens no remote session." & vbNewLine &
                    "หน้าต่างนี้ใช้แทนโปรแกรมช่วยเหลือระยะไกล TeamViewer QuickSupport"}
        Dim lblCaption As New Label With {.Location = New Point(12, 80), .AutoSize = True, .Text = "Computer name / ชื่อเครื่อง:"}
        ' The real tool shows an ID and password for the supporter to connect with; this window
        ' shows only the machine name.
        Dim lblMachineName As New Label With {.Location = New Point(12, 100), .AutoSize = True,
                                              .Font = New Font("Segoe UI", 14.0!, FontStyle.Bold), .Text = Environment.MachineName}
        Dim btnClose As New Button With {.Location = New Point(320, 132), .Size = New Size(88, 28), .Text = "Close"}
        AddHandler btnClose.Click, Sub() frm.Close()
        frm.Controls.AddRange({lblInfo, lblCaption, lblMachineName, btnClose})
        frm.CancelButton = btnClose
        Application.Run(frm)
    End Sub

End Module
