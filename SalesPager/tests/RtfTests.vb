''' <summary>
''' Checks the RTF-to-HTML converter on RTF written by a RichTextBox and on hand-written RTF. Also
''' checks that each colour button writes the colour dialog's choice into its box as lowercase hex
''' and as the box's back colour.
''' </summary>
Public Class RtfTests
    <Fact>
    Public Sub RichTextBoxRtfBecomesHtml()
        Using box As New RichTextBox
            box.Text = "Tom & Jerry <3>" & vbLf & "Café olé"
            box.Select(0, 3)
            box.SelectionColor = Color.FromArgb(&H12, &H34, &HAB)
            box.SelectionFont = New Font(box.Font, FontStyle.Bold)
            Dim face = "face=""" & box.Font.Name & """ size=""1"">"
            ' Each run of equal format becomes its own font tag; &, < and > are escaped, the line
            ' feed becomes <br>, and é becomes its code point 233.
            Assert.Equal("<font color=""#1234ab"" " & face & "<b>Tom</b></font>" &
                         "<font color=""#000000"" " & face & " &amp; Jerry &lt;3&gt;<br>Caf&#233; ol&#233;</font>",
                         SalesPager.rtf2html3(box.Rtf, ""))
        End Using
    End Sub

    <Fact>
    Public Sub FormatsAndCharactersOfHandWrittenRtf()
        ' As a Windows RichTextBox writes it: an empty first colour, \cf, \uN with its fallback.
        Dim rtf = "{\rtf1\ansi\ansicpg1252\deff0{\fonttbl{\f0\fnil Arial;}{\f1\fswiss Times;}}" & vbCrLf &
                  "{\colortbl ;\red255\green0\blue0;}" & vbCrLf &
                  "{\*\generator Riched20;}\viewkind4\uc1\pard\f0\fs20 plain\line\cf1\i\ul x\ulnone\i0\f1\fs48 \u8364?\{\}\par" & vbCrLf & "}"
        Assert.Equal("<font color=""#000000"" face=""Arial"" size=""2"">plain</font>" &
                     "<font color=""#ff0000"" face=""Arial"" size=""2""><i><u><br>x</u></i></font>" &
                     "<font color=""#ff0000"" face=""Times"" size=""6"">&#8364;{}</font>",
                     SalesPager.rtf2html3(rtf, ""))
    End Sub

    <Fact>
    Public Sub ColourButtonsReadTheChosenColourBackOutOfTheHtml()
        Dim f = Started()
        Try
            f.ColorDialog1.Color = Color.FromArgb(&HC0, &H10, &HEE)
            ' Every dialog the four buttons open is answered OK, so each keeps the preset colour
            ' C0,10,EE, written as #c010ee.
            Answering({"OK"}, Sub()
                                  Press(f.btnGetBorderColor)
                                  Press(f.btnGetBackColor)
                                  Press(f.btnGetTestimonialColor)
                                  Press(f.btnGetGuaranteeColor)
                              End Sub)
            For Each box In {f.txtBorderColor, f.txtBackGraphics, f.txtTestimonialColor, f.txtGuaranteeColor}
                Assert.Equal("#c010ee", box.Text)
                Assert.Equal(f.ColorDialog1.Color.ToArgb, box.BackColor.ToArgb)
            Next
        Finally
            Finish(f)
        End Try
    End Sub
End Class
