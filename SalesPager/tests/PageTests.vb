''' <summary>
''' Each test builds a filled frmSalesB through the FormDriver helpers, has the form write its page
''' and checks the resulting HTML as plain text. Finish in every Finally disposes the form and
''' answers any save prompt. That way a failed assertion cannot leave a form or modal box open for
''' the next test, which runs on the same thread because parallel runs are off.
''' </summary>
Public Class PageTests
    ''' <summary>
    ''' Counts non-overlapping occurrences from the length that removing them takes away, e.g.
    ''' "abab" with "ab" gives (4 - 0) \ 2 = 2; an empty part would divide by zero.
    ''' </summary>
    Private Shared Function Count(ByVal text As String, ByVal part As String) As Integer
        Return (text.Length - text.Replace(part, "").Length) \ part.Length
    End Function

    <Fact>
    Public Sub AFilledPageFillsEveryTokenOfTheTemplate()
        Dim f = FilledPage(2)
        Try
            ' The é only matches after ReadAllText if the written file decodes as UTF-8 or carries
            ' its own byte order mark.
            f.txtMetaKeywords.Text = "meta, café"
            ' issCreateHTML returns the path of the file it wrote, which is read back whole.
            Dim html = IO.File.ReadAllText(f.issCreateHTML(False))
            ' Any "%%" left over marks a template token that was not replaced.
            Assert.DoesNotContain("%%", html)
            ' The last value holds because FilledPage leaves the PPS empty, so nothing stands
            ' between "P.P.S. " and the closing tag.
            For Each value In {"<title>Page title</title>", "content=""Meta description""", "content=""meta, café""",
                               "<img src=""head.jpg""", "<img src=""cover.jpg"" align=""right""", "<td Background=foot.jpg ",
                               "background=""back.jpg""", "bordercolor=""#123456""", "bgcolor=""#ffffcc""", "From the desk of Ann Lee",
                               "<br>" & Now.DayOfWeek.ToString & ", ", "Sincerely,<br>Ann</p>", "<b>Widget: $49</b>",
                               "<form>pay</form>", "<form>optin</form>", "P.P.S. </p>"}
                Assert.Contains(value, html)
            Next
            For Each box In RichBoxes(f)
                ' Each rich box is converted on its own with the same converter, and its HTML must
                ' occur exactly once, so a field is neither dropped nor written twice.
                Dim fieldHtml = SalesPager.rtf2html3(box.Rtf, "")
                Assert.True(Count(html, fieldHtml) = 1, box.Name & ": " & fieldHtml)
            Next
            ' FilledPage colours the whole PS Color.Green, which is red 0, green 128, blue 0, that
            ' is #008000.
            Assert.Contains("<font color=""#008000""", html)
            For Each rows In {New String() {"<B>FeatureOne - </B>", "<B>FeatureTwo - </B>"}, New String() {">BonusOne</span>", ">BonusTwo</span>"},
                              New String() {"TesterOne says", "TesterTwo says"}}
                Assert.Equal(1, Count(html, rows(0)))
                Assert.Equal(1, Count(html, rows(1)))
                ' Rows must appear in the order they were saved, so the first row's position comes
                ' before the second's.
                Assert.True(html.IndexOf(rows(0)) < html.IndexOf(rows(1)))
            Next
            ' The bonus lead-in is written once however many bonuses there are, while each bonus
            ' gets its own number.
            Assert.Equal(1, Count(html, "sweeten the pot"))
            Assert.Contains("Bonus #2: ", html)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub TemplateThreeLeavesOutTheHeaderAndTheECover()
        Dim f = FilledPage(3)
        Try
            Dim html = IO.File.ReadAllText(f.issCreateHTML(False))
            ' The header and e-cover values from FilledPage are absent from template 3's page,
            ' while the footer and all tokens are still handled.
            Assert.DoesNotContain("head.jpg", html)
            Assert.DoesNotContain("cover.jpg", html)
            Assert.Contains("<td Background=foot.jpg ", html)
            Assert.DoesNotContain("%%", html)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub SaveHtmlFileWritesTheProjectWithItsImages()
        Dim art = IO.Path.Combine(IO.Path.GetTempPath(), "SalesPagerArt")
        Dim project = IO.Path.Combine(Application.StartupPath, "savedprojects", "TestProject")
        IO.Directory.CreateDirectory(art)
        ' A project left by an earlier run is removed first so that old files cannot pass the
        ' checks below.
        If IO.Directory.Exists(project) Then IO.Directory.Delete(project, True)
        Dim f = FilledPage(1)
        Try
            Dim originals As New List(Of String)
            For Each box In {f.txtHeaderGraphics, f.txtECover, f.txtFooterGraphics, f.txtBackGraphics}
                ' Substring(3) drops "txt", giving e.g. HeaderGraphics.JPG. The box name is
                ' written as the file's content so that a copy can be traced back to its source.
                Dim file = IO.Path.Combine(art, box.Name.Substring(3) & ".JPG")
                IO.File.WriteAllText(file, box.Name)
                box.Text = file
                originals.Add(file)
            Next
            ' The typed project name goes into the first modal text box and OK is clicked. Exactly
            ' two modal windows must come up during the save.
            Dim seen = Answering({"OK"}, Sub() Press(f.btnSaveHTML), "TestProject")
            Assert.Equal(2, seen.Count)

            Dim html = IO.File.ReadAllText(IO.Path.Combine(project, "index.html"))
            For Each name In {"headergraphics", "ecover", "footergraphics", "backgraphics"}
                Assert.True(IO.File.Exists(IO.Path.Combine(project, "images", name & ".jpg")), name)
            Next
            Assert.Equal("txtHeaderGraphics", IO.File.ReadAllText(IO.Path.Combine(project, "images", "headergraphics.jpg")))
            Assert.Contains("<img src=""images/headergraphics.jpg""", html)
            Assert.Contains("<img src=""images/ecover.jpg""", html)
            Assert.Contains("<td Background=images/footergraphics.jpg ", html)
            Assert.Contains("background=""images/backgraphics.jpg""", html)
            ' Saving rewrites the paths only in the HTML; the boxes still hold the source files'
            ' paths.
            Assert.Equal(originals, {f.txtHeaderGraphics.Text, f.txtECover.Text, f.txtFooterGraphics.Text, f.txtBackGraphics.Text})
        Finally
            IO.Directory.Delete(art, True)
            If IO.Directory.Exists(project) Then IO.Directory.Delete(project, True)
            Finish(f)
        End Try
    End Sub
End Class
