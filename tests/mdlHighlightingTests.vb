''' <summary>
''' Tests pass short C# snippets to HighlightWholeText and search the RTF it returns. Reset is the
''' prefix each run must start with, \cf3 marks listed names and \cf4 marks comments.
''' </summary>
Public Class mdlHighlightingTests

    Private Const Reset As String = "\plain\f2\fs20\cf0 "

    <Fact>
    Public Sub ListedNameIsBlueAndTextAfterItIsDefault()
        Assert.Contains(Reset & "\cf3 int" & Reset & " x", HighlightWholeText("int x"))

        ' The list is still read while another reader holds it open.
        Using held As New IO.FileStream(Application.StartupPath & "/CSharplist.api", IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.Read)
            ' Because the list is held with only Read sharing, the highlighter must open it for
            ' reading only.
            Assert.Contains("\cf3 int", HighlightWholeText("int x"))
        End Using
    End Sub

    <Fact>
    Public Sub CommentsAreGreenWithoutBlueNamesInside()
        Dim line As String = HighlightWholeText("a // int" & vbCrLf & "b")
        Assert.Contains(Reset & "\cf4 // int" & Reset, line)
        ' The name inside the comment stays uncoloured, and so does the text after the comment.
        Assert.DoesNotContain("\cf3", line)
        Assert.Contains(Reset & "\cf4 // int", HighlightWholeText("// int"))

        Dim block As String = HighlightWholeText("/* int" & vbCrLf & "x */ y")
        Assert.Contains(Reset & "\cf4 /* int", block)
        Assert.Contains("x */" & Reset & " y", block)
        Assert.DoesNotContain("\cf3", block)
    End Sub

    <Fact>
    Public Sub EscapesBackslashesBracesAndLineBreaks()
        Dim rtf As String = HighlightWholeText("{ \ }" & vbCrLf & "z")
        Assert.StartsWith("{\rtf1", rtf)
        ' RTF control characters are escaped with a backslash.
        Assert.Contains("\{ \\ \}", rtf)
        Assert.Contains("\par z", rtf)
    End Sub

    <Fact>
    Public Sub EmptyTextComesBackWithoutHeader()
        ' Empty input gives an empty string rather than an RTF header with no body.
        Assert.Equal("", HighlightWholeText(""))
    End Sub

End Class
