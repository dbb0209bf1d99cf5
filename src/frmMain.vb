Option Strict On
Option Explicit On

Public Class frmMain

#Region "Zoom Events"

    ''' <summary>
    ''' Vergrößert den Text in der RichTextBox
    ''' </summary>
    ''' <param name="sender">Objekt, das das Ereignis ausgelöst hat.</param>
    ''' <param name="e">Enthält die Ereignisdaten.</param>
    ''' <remarks>Es wird ein neuer Zoomfaktor für die Textbox gesetzt.</remarks>
    Private Sub barZoomIn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barZoomIn.Click
        ' From the default 1.0 in 0.5 steps, 63.0 passes this check and 63.5 does not, so 63.5 is
        ' the highest zoom reached.
        If txtMain.ZoomFactor < 63.5F Then
            txtMain.ZoomFactor += 0.5F
        End If
    End Sub

    ''' <summary>
    ''' Verkleinert den Text in der RichTextBox
    ''' </summary>
    ''' <param name="sender">Objekt, das das Ereignis ausgelöst hat.</param>
    ''' <param name="e">Enthält die Ereignisdaten.</param>
    ''' <remarks>Es wird ein neuer Zoomfaktor für die Textbox gesetzt.</remarks>
    Private Sub barZoomOut_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barZoomOut.Click
        ' From the default 1.0 the zoom stops at 0.5, because 0.5 fails this check, so it never
        ' reaches zero.
        If txtMain.ZoomFactor > 0.5F Then
            txtMain.ZoomFactor -= 0.5F
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Kopiert den ausgewählten Text.
    ''' </summary>
    ''' <param name="sender">Objekt, das das Ereignis ausgelöst hat.</param>
    ''' <param name="e">Enthält die Ereignisdaten.</param>
    ''' <remarks>Es wird der ausgewählte Text in die Zwischenablage kopiert, sofern etwas ausgewählt
    ''' wurde.</remarks>
    Private Sub barCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barCopy.Click
        ' A String compared to Nothing counts as empty, so an empty selection is skipped, and
        ' Clipboard.SetText never gets an empty string, which it rejects.
        If txtMain.SelectedText <> Nothing Then
            ' Line breaks are copied as CR LF, the Windows line ending.
            Clipboard.SetText(txtMain.SelectedText.Replace(ControlChars.Lf, ControlChars.CrLf))
        End If
    End Sub

    ''' <summary>
    ''' Öffnet eine C# Datei.
    ''' </summary>
    ''' <param name="sender">Objekt, das das Ereignis ausgelöst hat.</param>
    ''' <param name="e">Enthält die Ereignisdaten.</param>
    ''' <remarks>Es wird ein Open Dialog geöffnet und die selektierte Datei eingelesen. Der Text wird
    ''' auch gleich formatiert und angezeigt.</remarks>
    Private Sub barOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barOpen.Click
        ' FileName is cleared first so that cancelling the dialog leaves it empty and loads
        ' nothing. The ShowDialog result is not checked.
        With dlgOpen
            'Dialogwerte resetten
            .FileName = Nothing

            'Dialog anzeigen
            .ShowDialog()

            'Selektierte Dateien überprüfen
            If .FileName <> Nothing Then
                'Statusleiste anpassen
                lblState.Text = "Lade C/C++ Datei"
                ' The label is shown before DoEvents so it is painted before reading and
                ' highlighting block the UI thread.
                lblState.Visible = True

                'Die GUI auf "Wartestellung" setzen
                Application.DoEvents()

                'Datei einlesen
                Dim fs As New IO.FileStream(.FileName, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite)
                Dim sr As New IO.StreamReader(fs)
                Dim sText As String = sr.ReadToEnd()

                'Text formatieren und einfügen
                txtMain.Rtf = HighlightWholeText(sText)

                'Datei ordentlich abschließen
                fs.Close()

                'Statusleiste zurücksetzen
                lblState.Visible = False
            End If
        End With
    End Sub

    ''' <summary>
    ''' Überprüft und setzt die Information, wieviele Zeichen selektiert sind.
    ''' </summary>
    ''' <param name="sender">Objekt, das das Ereignis ausgelöst hat.</param>
    ''' <param name="e">Enthält die Ereignisdaten.</param>
    ''' <remarks>Die Information wird in der Statusleiste angezeigt.</remarks>
    Private Sub txtMain_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMain.SelectionChanged
        'Anzahl der selektierten Zeichen anzeigen
        lblSel.Text = "Selektiert: " & CStr(txtMain.SelectionLength)

        'Die aktuelle Zeile und auch die Spalte anzeigen
        lblLine.Text = "Zeile: " & CStr(txtMain.GetLineFromCharIndex(txtMain.SelectionStart) + 1)
        ' Column is 1-based, counted from the first character of the cursor's line. For example, a
        ' line starting at index 40 with the cursor at 43 gives column 4.
        lblCol.Text = "Spalte: " & CStr(txtMain.SelectionStart + 1 - txtMain.GetFirstCharIndexFromLine(txtMain.GetLineFromCharIndex(txtMain.SelectionStart)))
    End Sub

#Region "Manual Events"

    ''' <summary>
    ''' Beendet das Programm.
    ''' </summary>
    ''' <param name="sender">Objekt, das das Ereignis ausgelöst hat.</param>
    ''' <param name="e">Enthält die Ereignisdaten.</param>
    ''' <remarks>Es werden noch keine besonderen Aktionen durchgeführt.</remarks>
    Private Sub barExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles barExit.Click
        ' The application shuts down when this main form closes.
        Me.Close()
    End Sub

#End Region


End Class
