' The start: the settings' user is loaded from the database and the main window opens with its menu.
Public Class StartTests
    Implements IClassFixture(Of TestDatabase)

    Public Sub New(db As TestDatabase)
        ' xUnit builds a new instance for each test, so every test points the shared connection at
        ' the fixture's database before LoadUser or any form reads from it.
        ESSConnect.Connect.ConnectionString = db.ConnectionString
    End Sub

    <Fact>
    Public Sub Start_LoadsSettingsUserAndOpensMainWindow()
        ' LoadUser fills the global gobjUser that the main window and the checks below read.
        LoadUser("admin")
        Assert.True(gobjUser.UserID > 0)
        Assert.Equal("Quản trị hệ thống", gobjUser.FullName)
        Using frm As New frmMain()
            frm.Show()
            Assert.Contains("admin", frm.lblUser.Text)
            ' The main menu is expected to have exactly four top-level entries.
            Assert.Equal(4, frm.mnuMain.Items.Count)
        End Using
    End Sub

    <Fact>
    Public Sub Start_UnknownUserIsRefused()
        Assert.Throws(Of ApplicationException)(Sub() LoadUser("khong_co"))
    End Sub

    ''' <summary>
    ''' Every menu entry opens its screen (or its dialog, or says why it can't) without an error:
    ''' a timer closes each window the entry opens, as a user would; each is disposed once its entry is done.
    ''' </summary>
    <Fact>
    Public Sub MainMenu_EveryEntryOpensItsScreenWithoutError()
        LoadUser("admin")
        Dim opened As New List(Of String)
        Dim closed As New List(Of Form)
        Dim errors As New List(Of String)
        Dim said As Integer = 0
        Dim askNumber = frmMain.AskNumber
        ' Message boxes are replaced so nothing blocks: each message counts as the entry
        ' responding, Critical ones are kept as errors, and Ok lets the code carry on.
        mdlMsg.MessageAnswer = Function(m, style)
                                   said += 1
                                   If (style And MsgBoxStyle.Critical) = MsgBoxStyle.Critical Then errors.Add(m)
                                   Return MsgBoxResult.Ok
                               End Function
        ' Any entry that asks for a number gets 1 instead of a prompt; the original hook, saved
        ' above, is restored in Finally.
        frmMain.AskNumber = Function(prompt) 1
        Try
            Using frm As New frmMain(), tmr As New Timer With {.Interval = 300}
                AddHandler tmr.Tick, Sub()
                                         ' ToList snapshots OpenForms first, because closing a
                                         ' form changes that collection mid-loop.
                                         For Each f In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot frm).ToList()
                                             opened.Add(f.GetType().Name)
                                             closed.Add(f)
                                             f.Close()
                                         Next
                                     End Sub
                frm.Show()
                tmr.Start()
                For Each top In frm.mnuMain.Items.OfType(Of ToolStripMenuItem)()
                    For Each item In top.DropDownItems.OfType(Of ToolStripMenuItem)()
                        ' An entry counts as answered once the opened-window count plus the
                        ' message count rises above this sum.
                        Dim before = opened.Count + said
                        item.PerformClick()
                        Dim started = Now
                        ' Pumping messages lets the timer fire for windows shown without
                        ' ShowDialog; a modal dialog already blocked PerformClick until the timer
                        ' closed it, so the loop ends at once.
                        While opened.Count + said = before AndAlso (Now - started).TotalSeconds < 10
                            Application.DoEvents()
                        End While
                        Assert.True(opened.Count + said > before, item.Text)
                    Next
                Next
            End Using
        Finally
            mdlMsg.MessageAnswer = Nothing
            frmMain.AskNumber = askNumber
        End Try
        Assert.Empty(errors)
        ' Closing a window shown with ShowDialog does not dispose it, so this holds only if each
        ' entry disposes its own dialogs.
        Assert.All(closed, Sub(f) Assert.True(f.IsDisposed, f.GetType().Name))
        Assert.Contains("frmESS_PhuongAn_XetTuyenSinh_TheoDiemChuan_EltaZa", opened)
    End Sub

End Class
