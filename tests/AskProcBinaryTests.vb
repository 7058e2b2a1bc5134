''' <summary>
''' Checks that each button of the binary-file question dialog stores its answer in the shared
''' EOL_bas.processBinary and hides the dialog, and that Cancel also sets userCanceled.
''' </summary>
Public Class AskProcBinaryTests
    Private ReadOnly dialog As frmAskProcBinary = EOL.My.MyProject.Forms.frmAskProcBinary

    <Fact>
    Public Sub AnAnswerIsStoredAndHidesTheDialog()
        ' Each pair holds a button and the pbr value it must store; processBinary is reset to
        ' unknown before every click, so a value left over from the other button cannot pass the
        ' check.
        For Each answer In {(dialog.cmdNo, EOL_bas.pbr.no), (dialog.cmdYes, EOL_bas.pbr.yes)}
            EOL_bas.processBinary = EOL_bas.pbr.unknown
            dialog.Show()
            answer.Item1.PerformClick()
            Assert.Equal(answer.Item2, EOL_bas.processBinary)
            Assert.False(dialog.Visible)
        Next
    End Sub

    <Fact>
    Public Sub CancelStopsTheRun()
        EOL_bas.processBinary = EOL_bas.pbr.unknown
        dialog.Show()
        dialog.cmdBinaryCancel.PerformClick()
        Assert.False(dialog.Visible)
        Assert.True(EOL_bas.userCanceled)
        ' userCanceled is shared with the conversion code, so it is cleared right after being
        ' checked and later tests do not start out cancelled.
        EOL_bas.userCanceled = False
        Assert.Equal(EOL_bas.pbr.noToAll, EOL_bas.processBinary)
    End Sub
End Class
