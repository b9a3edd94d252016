''' <summary>
''' Steps the form's buttons through a cycle driven by two timers: timLock's tick shows UNLOCK,
''' clicking it shows btnRegister and starts timTrial, whose tick restarts timLock and shows
''' btnConfirm. btnConfirm exits the application, while btnRegister shows a purchase message and
''' returns to UNLOCK.
''' </summary>
Public Class frmMain

    Private Sub LockON()
        btnConfirm.Visible = False
        btnLock.Visible = True
        btnLock.Text = "UNLOCK"
    End Sub
    Private Sub LockOFF()
        Application.Exit()
    End Sub

    Private Sub timLock_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timLock.Tick
        ' Disabled first so each cycle locks once; timTrial_Tick re-enables it.
        timLock.Enabled = False
        LockON()
    End Sub

    Private Sub btnLock_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLock.Click
        btnLock.Visible = False
        btnRegister.Visible = True
        timTrial.Enabled = True
    End Sub

    Private Sub btnConfirm_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfirm.Click
        timLock.Enabled = False
        LockOFF()
    End Sub


    Private Sub timTrial_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timTrial.Tick
        timTrial.Enabled = False
        btnRegister.Visible = False
        timLock.Enabled = True
        btnConfirm.Visible = True
    End Sub

    Private Sub btnRegister_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        ' Stopping timTrial keeps its tick from later restarting timLock and showing btnConfirm.
        timTrial.Enabled = False
        MessageBox.Show("Buy full version at the site where you've downloded this product or visit www.vendor.example/m/ for details", "Easy Locker Demo")
        btnRegister.Visible = False
        LockON()
    End Sub
End Class
