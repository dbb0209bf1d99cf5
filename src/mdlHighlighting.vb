Imports System.Text.RegularExpressions
Imports System.IO

Module mdlHighlighting
    Public Function HighlightWholeText(ByVal sText As String) As String
        Dim APIlist As New ArrayList
        Dim cFile As New FileStream(Application.StartupPath & "\CSharplist.api", FileMode.Open, FileAccess.Read)
        Dim cReader As New StreamReader(cFile)
        Do
            APIlist.Add(cReader.ReadLine.Trim)
        Loop Until cReader.EndOfStream = True
        cFile.Close()

        Dim sStart, sEnd, sLinebreak, sResetFont As String
        ' Colour table index 3 is blue (API names) and 4 is green (comments); the leading ";"
        ' makes index 0 the default colour.
        Dim sRTFStart As String = "{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0 Lucida Console;}}" & vbCrLf & "{\colortbl ;\red0\green0\blue0;\red255\green0\blue0;\red0\green0\blue255;\red0\green128\blue0;\red255\green165\blue0;}"
        sResetFont = "\plain\f2\fs20\cf0 "
        sLinebreak = "\deflang1031\pard"
        sEnd = "}"
        HighlightWholeText = sText
        sStart = "\par "

        ' Null or empty input is returned as is, without an RTF header.
        If Not (HighlightWholeText = Nothing) Then
            'Replace backslashes with double backslashes
            HighlightWholeText = HighlightWholeText.Replace("\", "\\")
            ' Runs after backslash doubling so the inserted control words keep single backslashes.
            For index = 0 To APIlist.Count - 1
                'Simple Replace function that will mark all learned API functions
                HighlightWholeText = ReplacePlus(HighlightWholeText, APIlist.Item(index).ToString, sResetFont & "\cf3 " & APIlist.Item(index).ToString & sResetFont, True, True)
            Next
            Dim i, ix As Integer
            i = 0
            ix = 0

            'Search for any text which is contained in single-line comments (//) and highligt them in green
            If Not (HighlightWholeText.LastIndexOf("//") < 0) Then
                While i <= HighlightWholeText.LastIndexOf("//")
                    i = HighlightWholeText.IndexOf("//", i)
                    ix = HighlightWholeText.IndexOf(vbCrLf, i)
                    If ix < 0 Then ix = HighlightWholeText.Length
                    If (i < ix) Then
                        ' Earlier colour tags inside the comment are stripped so API names within
                        ' it stay green.
                        HighlightWholeText = HighlightWholeText.Substring(0, i) & sResetFont & "\cf4 " + HighlightWholeText.Substring(i, (ix - i)).Replace(sResetFont & "\cf2 ", "").Replace(sResetFont & "\cf3 ", "").Replace(sResetFont & "\cf5 ", "").Replace(sResetFont, "") & sResetFont & HighlightWholeText.Substring(ix, HighlightWholeText.Length - ix)
                        ' 26 skips the inserted "\plain\f2\fs20\cf0 " (19 chars) and "\cf4 " (5) plus
                        ' the "//" itself (2), so the next search starts after this comment's
                        ' opening.
                        i = i + 26
                    End If
                End While
            End If

            'Search for any text which is contained in block comments (/*/) and highligt them in green
            Dim i1, ix1 As Integer
            i1 = 0
            ix1 = 0

            If Not (HighlightWholeText.LastIndexOf("/*") < 0) And Not (HighlightWholeText.LastIndexOf("*/") < 0) Then

                While i1 <= HighlightWholeText.LastIndexOf("/*")
                    i1 = HighlightWholeText.IndexOf("/*", i1)
                    ix1 = HighlightWholeText.IndexOf("*/", i1)
                    If ix1 < 0 Then Exit While

                    If (i1 < ix1) Then
                        HighlightWholeText = HighlightWholeText.Substring(0, i1) & sResetFont & "\cf4 " + HighlightWholeText.Substring(i1, (ix1 - (i1 - 2))).Replace(sResetFont & "\cf2 ", "").Replace(sResetFont & "\cf3 ", "").Replace(sResetFont & "\cf5 ", "").Replace(sResetFont, "") & sResetFont & HighlightWholeText.Substring(ix1 + 2, HighlightWholeText.Length - (ix1 + 2))
                        i1 = i1 + 26
                    End If
                End While

            End If
            'Replace linebreaks with the RTF tag for linebreaks
            HighlightWholeText = HighlightWholeText.Replace(Environment.NewLine, "\par ")
            'Replace opening and closing brackets with the RTF tag for them
            HighlightWholeText = HighlightWholeText.Replace("{", "\{")
            ' Runs before the header is added, whose own braces must stay unescaped.
            HighlightWholeText = HighlightWholeText.Replace("}", "\}")

            'Wrap the text in the RTF header and the closing bracket
            HighlightWholeText = sRTFStart & sLinebreak & sResetFont & HighlightWholeText & sEnd
        End If

    End Function

    ''' <summary>
    ''' oldChar becomes part of the regex pattern as given, so list entries are read as patterns.
    ''' </summary>
    Private Function ReplacePlus(ByVal Text As String, ByVal oldChar As String, ByVal newChar As String, Optional ByVal bIgnoreCase As Boolean = True, Optional ByVal bReplaceOnlyWholeWords As Boolean = False) As String
        Dim oRegEx As Regex
        Dim sFind As String = ""

        If bReplaceOnlyWholeWords Then
            sFind = "\b"
        End If
        If bIgnoreCase Then
            oRegEx = New Regex(sFind + oldChar + sFind, RegexOptions.IgnoreCase Or RegexOptions.Multiline)
            Return oRegEx.Replace(Text, newChar)
        Else
            oRegEx = New Regex(sFind + oldChar + sFind, RegexOptions.Multiline)
            Return oRegEx.Replace(Text, newChar)
        End If

    End Function
End Module
