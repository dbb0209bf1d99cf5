''' <summary>
''' Tests drive the main form only through its toolbar buttons and then check the editor box, the
''' clipboard and the status labels. Every test gets a visible form from ShownForm. The open test
''' also uses OpenThroughDialog, which arms a timer to fill in and accept the file dialog that the
''' open button shows. Every test but the exit test disposes the form with Using.
''' </summary>
Public Class frmMainTests

    ''' <summary>
    ''' Showing the form gives its controls handles, so selection, colours and status labels behave
    ''' as they do on screen.
    ''' </summary>
    Private Function ShownForm() As frmMain
        Dim frm As New frmMain
        frm.Show()
        Return frm
    End Function

    Private Sub OpenThroughDialog(frm As frmMain, path As String)
        ' Once the dialog shows, its file name is filled in and its accept button pressed.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               ' Stopping the timer first keeps it from firing a second time while
                               ' the dialog is closing.
                               t.Stop()
                               ' Index 1 relies on the tested form being at index 0, so the dialog
                               ' is the next open form.
                               Dim dlg As Form = Application.OpenForms(1)
                               dlg.ActiveControl.Text = path
                               dlg.AcceptButton.PerformClick()
                           End Sub
        t.Start()
        ' The click comes after the timer starts because the modal dialog blocks this call until
        ' it closes.
        frm.barOpen.PerformClick()
    End Sub

    <Fact>
    Public Sub OpenShowsNamesBlueAndCommentsGreen()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "CodeViewTest.cs")
        IO.File.WriteAllText(path, "int x // c")
        Using frm As frmMain = ShownForm()
            OpenThroughDialog(frm, path)
            Assert.Equal("int x // c", frm.txtMain.Text)
            ' Offset 0 lies in "int" and offset 6 in "// c"; comparing ARGB values avoids
            ' named-colour mismatches.
            frm.txtMain.Select(0, 1)
            Assert.Equal(Drawing.Color.Blue.ToArgb(), frm.txtMain.SelectionColor.ToArgb())
            frm.txtMain.Select(6, 1)
            Assert.Equal(Drawing.Color.Green.ToArgb(), frm.txtMain.SelectionColor.ToArgb())

            ' A file that another editor holds open for writing is still read.
            IO.File.WriteAllText(path, "zwei")
            ' This stream holds write access and shares only Read, so the form must open the file
            ' for reading alone.
            Using held As New IO.FileStream(path, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.Read)
                OpenThroughDialog(frm, path)
            End Using
            Assert.Equal("zwei", frm.txtMain.Text)
        End Using
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub ZoomStepsByHalfBetweenBounds()
        Using frm As frmMain = ShownForm()
            frm.barZoomIn.PerformClick()
            ' Each click adds 0.5 to 1.0. Two hundred more clicks stop at 63.5, and two hundred
            ' clicks out stop at 0.5.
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
            ' The box stores the break as LF, and copying is expected to turn it into CRLF.
            Assert.Equal("eins" & vbCrLf & "zwei", Clipboard.GetText())

            Clipboard.SetText("vorher")
            ' With nothing selected, copying must leave the earlier clipboard text in place.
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
        ' There is no Using here because the exit button is expected to close and so dispose the
        ' form.
        Dim frm As frmMain = ShownForm()
        frm.barExit.PerformClick()
        Assert.True(frm.IsDisposed)
    End Sub

End Class
