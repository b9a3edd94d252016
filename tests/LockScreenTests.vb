''' <summary>
''' Drives the main form through its lock, prompt and confirm states with its real timers. Each test
''' shows a fresh form, clicks its buttons, pumps messages for set waits, and then checks which
''' buttons are visible. Each form is disposed at the end of its Using block. The waits must outlast
''' the form's timers, so the timing itself is part of what is tested.
''' </summary>
Public Class LockScreenTests

    ' Pumps the form's messages so that its timers tick in real time.
    Private Shared Sub Pump(ByVal ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        ' The loop calls DoEvents instead of sleeping once, since timer ticks are only delivered
        ' while messages are processed; the 10 ms sleep keeps it from spinning.
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Shared Function Shown() As frmMain
        Dim frm As New frmMain()
        frm.Show()
        ' Gives the form 200 ms to finish showing before any test reads control state.
        Pump(200)
        Return frm
    End Function

    <Fact>
    Public Sub StartShowsLockScreen()
        Using frm As frmMain = Shown()
            Assert.True(frm.Controls("btnLock").Visible)
            Assert.Equal("UNLOCK", frm.Controls("btnLock").Text)
            Assert.False(frm.Controls("btnConfirm").Visible)
            Assert.False(frm.Controls("btnRegister").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub UnlockPromptsThenConfirmExits()
        Using frm As frmMain = Shown()
            Dim reason As CloseReason = CloseReason.None
            ' Cancelled, so that Mono posts no quit that would spoil the tests after this one.
            AddHandler frm.FormClosing, Sub(s, e)
                                            reason = e.CloseReason
                                            e.Cancel = True
                                        End Sub
            ' After the unlock click, register is visible at 500 ms and confirm has replaced it by
            ' 3500 ms, so the switch falls between those points.
            CType(frm.Controls("btnLock"), Button).PerformClick()
            Pump(500)
            Assert.True(frm.Controls("btnRegister").Visible)
            Assert.False(frm.Controls("btnLock").Visible)
            Assert.False(frm.Controls("btnConfirm").Visible)
            Pump(3000)
            Assert.True(frm.Controls("btnConfirm").Visible)
            Assert.False(frm.Controls("btnRegister").Visible)
            CType(frm.Controls("btnConfirm"), Button).PerformClick()
            ' PerformClick runs the handler synchronously, so reason is already set here.
            Assert.Equal(CloseReason.ApplicationExitCall, reason)
        End Using
    End Sub

    <Fact>
    Public Sub UnclickedConfirmRelocks()
        Using frm As frmMain = Shown()
            CType(frm.Controls("btnLock"), Button).PerformClick()
            Pump(3500)
            Assert.True(frm.Controls("btnConfirm").Visible)
            ' 6500 ms after unlock, with confirm never clicked, the lock screen should be back.
            Pump(3000)
            Assert.True(frm.Controls("btnLock").Visible)
            Assert.False(frm.Controls("btnConfirm").Visible)
        End Using
    End Sub

    <Fact>
    Public Sub BuyShowsWhereToBuyAndRelocks()
        Using frm As frmMain = Shown()
            Dim caption As String = Nothing, text As String = Nothing
            ' The buy click opens a modal box that blocks PerformClick until it closes. This timer
            ' ticks inside that box's message loop, reads its caption and non-public text field,
            ' and closes it so the click can return.
            Dim closer As New Timer With {.Interval = 500}
            AddHandler closer.Tick, Sub()
                                        For Each box As Form In Application.OpenForms
                                            If box IsNot frm Then
                                                ' Stopping first keeps a later tick from acting on
                                                ' another form.
                                                closer.Stop()
                                                caption = box.Text
                                                text = CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
                                                box.Close()
                                                Exit For
                                            End If
                                        Next
                                    End Sub
            CType(frm.Controls("btnLock"), Button).PerformClick()
            Pump(500)
            closer.Start()
            CType(frm.Controls("btnRegister"), Button).PerformClick()
            Assert.Equal("Easy Locker Demo", caption)
            Assert.Equal("Buy full version at the site where you've downloded this product or visit www.vendor.example/m/ for details", text)
            Assert.True(frm.Controls("btnLock").Visible)
            Assert.False(frm.Controls("btnRegister").Visible)
            ' Waiting past the usual 3500 ms confirm point shows that buying cancelled the pending
            ' prompt.
            Pump(3500)
            Assert.False(frm.Controls("btnConfirm").Visible)
        End Using
    End Sub
End Class
