Public Class frmMainTests

    Private Function ShownForm() As frmMain
        Dim frm As New frmMain
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub ZoomStepsByHalfBetweenBounds()
        Using frm As frmMain = ShownForm()
            frm.barZoomIn.PerformClick()
            Assert.Equal(1.5F, frm.txtMain.ZoomFactor)
            For n = 1 To 200
                frm.barZoomIn.PerformClick()
            Next
            Assert.Equal(63.5F, frm.txtMain.ZoomFactor)
            For n = 1 To 200
                frm.barZoomOut.PerformClick()
            Next
            Assert.Equal(0.5F, frm.txtMain.ZoomFactor)
        End Using
    End Sub

    <Fact>
    Public Sub CopyPutsSelectionWithCrLfOnClipboard()
        Using frm As frmMain = ShownForm()
            frm.txtMain.Text = "eins" & vbLf & "zwei"
            frm.txtMain.SelectAll()
            frm.barCopy.PerformClick()
            Assert.Equal("eins" & vbCrLf & "zwei", Clipboard.GetText())

            Clipboard.SetText("vorher")
            frm.txtMain.Select(0, 0)
            frm.barCopy.PerformClick()
            Assert.Equal("vorher", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub StatusBarShowsLineColumnAndSelectedCount()
        Using frm As frmMain = ShownForm()
            frm.txtMain.Text = "ab" & vbLf & "cdef"
            frm.txtMain.SelectionLength = 2
            frm.txtMain.SelectionStart = 5
            Assert.Equal("Zeile: 2", frm.lblLine.Text)
            Assert.Equal("Spalte: 3", frm.lblCol.Text)
            Assert.Equal("Selektiert: 2", frm.lblSel.Text)
        End Using
    End Sub

    <Fact>
    Public Sub ExitClosesTheWindow()
        Dim frm As frmMain = ShownForm()
        frm.barExit.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

End Class
