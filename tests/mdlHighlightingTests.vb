Public Class mdlHighlightingTests

    Private Const Reset As String = "\plain\f2\fs20\cf0 "

    <Fact>
    Public Sub ListedNameIsBlueAndTextAfterItIsDefault()
        Assert.Contains(Reset & "\cf3 int" & Reset & " x", HighlightWholeText("int x"))
    End Sub

    <Fact>
    Public Sub CommentsAreGreenWithoutBlueNamesInside()
        Dim line As String = HighlightWholeText("a // int" & vbCrLf & "b")
        Assert.Contains(Reset & "\cf4 // int" & Reset, line)
        Assert.DoesNotContain("\cf3", line)

        Dim block As String = HighlightWholeText("/* int" & vbCrLf & "x */ y")
        Assert.Contains(Reset & "\cf4 /* int", block)
        Assert.Contains("x */" & Reset & " y", block)
        Assert.DoesNotContain("\cf3", block)
    End Sub

    <Fact>
    Public Sub EscapesBackslashesBracesAndLineBreaks()
        Dim rtf As String = HighlightWholeText("{ \ }" & vbCrLf & "z")
        Assert.StartsWith("{\rtf1", rtf)
        Assert.Contains("\{ \\ \}", rtf)
        Assert.Contains("\par z", rtf)
    End Sub

    <Fact>
    Public Sub EmptyTextComesBackWithoutHeader()
        Assert.Equal("", HighlightWholeText(""))
    End Sub

End Class
