''' <summary>
''' Converts RichTextBox RTF into HTML in a single pass over the characters. rtf2html3 keeps a stack
''' of RtfState copies, one for each open group. Control words either change the current state or
''' fill the font and colour tables. Plain characters go through addText, which feeds a table or
''' appends to the current run. flushRun writes a run out whenever the formatting changes and once
''' more at the end, using HtmlFontSize for its size.
''' </summary>
Module basRTF
    ''' <summary>
    ''' The character formatting in force at one point of the RTF, and what kind of group holds it.
    ''' Each "{" works on a copy, and "}" returns to the one before.
    ''' </summary>
    Private Class RtfState
        Public Bold As Boolean
        Public Italic As Boolean
        Public Underline As Boolean
        Public FontIndex As Integer
        ''' <summary>
        ''' 24 half points is 12 points, which HtmlFontSize maps to size 3.
        ''' </summary>
        Public HalfPoints As Integer = 24
        Public ColorIndex As Integer
        Public UnicodeSkip As Integer = 1
        ' "" for text, "fonttbl" or "colortbl" for the tables, "skip" for a group left out.
        Public Destination As String = ""

        Public Function Clone() As RtfState
            ' Every field is a value type or a string, so changing the copy never alters the state
            ' pushed on the stack.
            Return CType(MemberwiseClone(), RtfState)
        End Function

        ''' <summary>
        ''' Only fields that change the output are compared; UnicodeSkip and Destination are
        ''' ignored. Nothing never matches, so the first text character always starts a run.
        ''' </summary>
        Public Function SameRun(ByVal other As RtfState) As Boolean
            Return other IsNot Nothing AndAlso Bold = other.Bold AndAlso Italic = other.Italic AndAlso Underline = other.Underline _
                AndAlso FontIndex = other.FontIndex AndAlso HalfPoints = other.HalfPoints AndAlso ColorIndex = other.ColorIndex
        End Function
    End Class

    ''' <summary>
    ''' Turns the RTF of a RichTextBox into HTML: each run of like text becomes
    ''' &lt;font color="#rrggbb" face="..." size="n"&gt;, colour first, with &lt;b&gt;, &lt;i&gt; and &lt;u&gt;
    ''' inside it; \par and \line become &lt;br&gt;. A colour table entry with no colour, and a run
    ''' whose entry is missing, give black. sFilePath is taken but not used.
    ''' </summary>
    Public Function rtf2html3(ByVal rtf As String, ByVal sFilePath As String) As String
        Dim html As New System.Text.StringBuilder
        Dim runText As New System.Text.StringBuilder
        Dim fonts As New Collections.Generic.Dictionary(Of Integer, String)
        Dim colors As New Collections.Generic.List(Of Integer)
        Dim stack As New Collections.Generic.Stack(Of RtfState)
        Dim state As New RtfState
        ' Stays Nothing until the first text character. runText only gains text after this is set,
        ' so flushRun never reads it while it is Nothing.
        Dim runState As RtfState = Nothing
        Dim fontName As New System.Text.StringBuilder
        Dim fontNumber As Integer
        Dim red, green, blue As Integer
        Dim colorGiven As Boolean
        Dim codePage As Integer = 1252
        ' Breaks are held until the next text character, so a \par after the last text adds
        ' nothing.
        Dim pendingBreaks As Integer
        Dim skipChars As Integer
        Dim i As Integer = 0

        ' Closes the run built so far, if it holds any text.
        Dim flushRun = Sub()
                           If runText.Length = 0 Then Exit Sub
                           Dim color As String = "#000000"
                           ' Example: \colortbl;\red255\green0\blue0; gives colors {-1, &HFF0000}.
                           ' With \cf1 this gives "#ff0000", while \cf0 hits the -1 entry and
                           ' stays black.
                           If runState.ColorIndex < colors.Count AndAlso colors(runState.ColorIndex) >= 0 Then
                               ' "x6" pads to six lowercase hex digits, e.g. 255 gives "0000ff".
                               color = "#" & colors(runState.ColorIndex).ToString("x6")
                           End If
                           Dim face As String = ""
                           ' An unknown font index leaves face Nothing, which the concatenation
                           ' writes as an empty attribute.
                           fonts.TryGetValue(runState.FontIndex, face)
                           ' The tags close in the reverse order of opening, so they nest
                           ' properly.
                           html.Append("<font color=""" & color & """ face=""" & face & """ size=""" & HtmlFontSize(runState.HalfPoints) & """>")
                           If runState.Bold Then html.Append("<b>")
                           If runState.Italic Then html.Append("<i>")
                           If runState.Underline Then html.Append("<u>")
                           html.Append(runText.ToString)
                           If runState.Underline Then html.Append("</u>")
                           If runState.Italic Then html.Append("</i>")
                           If runState.Bold Then html.Append("</b>")
                           html.Append("</font>")
                           runText.Length = 0
                       End Sub

        ' Takes one character of text into the table or the run that the current group fills.
        Dim addText = Sub(ByVal ch As Char)
                          Select Case state.Destination
                              Case "fonttbl"
                                  If ch = ";"c Then
                                      ' Example: {\f0\fswiss Arial;} stores fonts(0) = "Arial".
                                      ' \fswiss is not handled, and the space after it only ends
                                      ' the word.
                                      fonts(fontNumber) = fontName.ToString.Trim
                                      fontName.Length = 0
                                  Else
                                      fontName.Append(ch)
                                  End If
                              Case "colortbl"
                                  If ch = ";"c Then
                                      ' Packs the values as &HRRGGBB, e.g. 255, 255, 204 gives
                                      ' &HFFFFCC. An entry with no \red, \green or \blue is stored
                                      ' as -1.
                                      colors.Add(If(colorGiven, (red << 16) Or (green << 8) Or blue, -1))
                                      red = 0 : green = 0 : blue = 0 : colorGiven = False
                                  End If
                              Case ""
                                  ' Fallback characters are only dropped in the text destination.
                                  If skipChars > 0 Then
                                      skipChars -= 1
                                      Exit Sub
                                  End If
                                  ' The run check comes before the held breaks are added, so those
                                  ' breaks belong to the new run's font tag.
                                  If Not state.SameRun(runState) Then
                                      flushRun()
                                      runState = state.Clone
                                  End If
                                  For n As Integer = 1 To pendingBreaks
                                      runText.Append("<br>")
                                  Next
                                  pendingBreaks = 0
                                  Select Case ch
                                      Case "<"c : runText.Append("&lt;")
                                      Case ">"c : runText.Append("&gt;")
                                      Case "&"c : runText.Append("&amp;")
                                      Case Else
                                          ' Characters above 127 become numeric references, e.g. é
                                          ' (233) gives "&#233;".
                                          If AscW(ch) > 127 Then
                                              runText.Append("&#" & AscW(ch) & ";")
                                          Else
                                              runText.Append(ch)
                                          End If
                                  End Select
                          End Select
                      End Sub

        Do While i < rtf.Length
            Dim c As Char = rtf(i)
            i += 1
            Select Case c
                Case "{"c
                    ' The current object is kept on the stack and the group works on a clone, so
                    ' "}" restores the exact earlier formatting.
                    stack.Push(state)
                    state = state.Clone
                Case "}"c
                    ' A "}" with no open group is ignored.
                    If stack.Count > 0 Then state = stack.Pop
                ' Raw line breaks in RTF are not text.
                Case ControlChars.Cr, ControlChars.Lf
                Case "\"c
                    If i >= rtf.Length Then Exit Do
                    c = rtf(i)
                    i += 1
                    If Char.IsLetter(c) Then
                        ' A control word: letters, an optional signed number, and one space that
                        ' only ends it.
                        Dim start As Integer = i - 1
                        Do While i < rtf.Length AndAlso Char.IsLetter(rtf(i))
                            i += 1
                        Loop
                        Dim word As String = rtf.Substring(start, i - start)
                        start = i
                        If i < rtf.Length AndAlso rtf(i) = "-"c Then i += 1
                        Do While i < rtf.Length AndAlso Char.IsDigit(rtf(i))
                            i += 1
                        Loop
                        ' A lone "-" counts as no value. For example, \b gives no value, while \b0
                        ' gives value 0.
                        Dim hasValue As Boolean = i > start AndAlso rtf(i - 1) <> "-"c
                        Dim value As Integer = If(hasValue, CInt(rtf.Substring(start, i - start)), 0)
                        ' Only a single delimiting space is consumed; any further spaces are text.
                        If i < rtf.Length AndAlso rtf(i) = " "c Then i += 1
                        ' Inside a skipped group control words do nothing, but braces are still
                        ' counted, so skipping ends at the matching "}".
                        If state.Destination = "skip" Then Continue Do
                        Select Case word
                            Case "fonttbl", "colortbl"
                                state.Destination = word
                            Case "stylesheet", "info", "pict", "object", "header", "footer"
                                state.Destination = "skip"
                            Case "ansicpg"
                                codePage = value
                            Case "deff"
                                state.FontIndex = value
                            Case "f"
                                ' Inside the font table, \f numbers the name that follows;
                                ' elsewhere it selects the font.
                                If state.Destination = "fonttbl" Then fontNumber = value Else state.FontIndex = value
                            Case "fs"
                                ' \fs with no number returns to the 24 half point default.
                                state.HalfPoints = If(hasValue, value, 24)
                            Case "cf"
                                state.ColorIndex = value
                            Case "red"
                                red = value : colorGiven = True
                            Case "green"
                                green = value : colorGiven = True
                            Case "blue"
                                blue = value : colorGiven = True
                            Case "b"
                                ' \b and \b1 turn bold on; \b0 turns it off.
                                state.Bold = Not hasValue OrElse value <> 0
                            Case "i"
                                state.Italic = Not hasValue OrElse value <> 0
                            Case "ul"
                                state.Underline = Not hasValue OrElse value <> 0
                            Case "ulnone"
                                state.Underline = False
                            Case "plain"
                                state.Bold = False : state.Italic = False : state.Underline = False
                                ' FontIndex is not reset by \plain.
                                state.HalfPoints = 24 : state.ColorIndex = 0
                            Case "par", "line"
                                If state.Destination = "" Then pendingBreaks += 1
                            Case "tab"
                                addText(ControlChars.Tab)
                            Case "uc"
                                state.UnicodeSkip = value
                            Case "u"
                                addText(ChrW(If(value < 0, value + 65536, value)))
                                ' Set after addText, so only the fallback characters that follow
                                ' are dropped, not the Unicode character itself.
                                skipChars = state.UnicodeSkip
                        End Select
                    ElseIf state.Destination = "skip" Then
                        If c = "'"c Then i += 2
                    ElseIf c = "*"c Then
                        ' \* marks an optional destination, so the rest of that group is left out.
                        state.Destination = "skip"
                    ElseIf c = "'"c Then
                        ' \'hh carries one byte as two hex digits, decoded with the current code
                        ' page. For example, \'e9 in 1252 gives é.
                        Dim b As Byte = Convert.ToByte(rtf.Substring(i, 2), 16)
                        i += 2
                        addText(System.Text.Encoding.GetEncoding(codePage).GetChars(New Byte() {b})(0))
                    ElseIf c = "~"c Then
                        ' A non-breaking space, U+00A0, which is written as "&#160;".
                        addText(ChrW(160))
                    ElseIf c = "_"c Then
                        addText("-"c)
                    ElseIf c = "\"c Or c = "{"c Or c = "}"c Then
                        addText(c)
                    End If
                Case Else
                    ' Outside skipped groups, plain characters also feed the font table names.
                    If state.Destination <> "skip" Then addText(c)
            End Select
        Loop
        ' Emits the last run; breaks held after the last text are dropped.
        flushRun()
        Return html.ToString
    End Function

    ''' <summary>
    ''' The HTML font size (1 to 7) nearest above a size given in half points.
    ''' </summary>
    Private Function HtmlFontSize(ByVal halfPoints As Integer) As Integer
        ' Example: 22 half points is 11 points, giving 3; 17 half points is 8.5 points, giving 2.
        Dim points As Double = halfPoints / 2
        If points <= 8 Then Return 1
        If points <= 10 Then Return 2
        If points <= 12 Then Return 3
        If points <= 14 Then Return 4
        If points <= 18 Then Return 5
        If points <= 24 Then Return 6
        Return 7
    End Function
End Module
