''' <summary>
''' Drives a frmSalesB form through its editing workflow the way a user would, and checks both the
''' visible controls and the data tables behind the page. Each test starts a form, acts on it
''' through buttons, toolbar clicks and text changes, and finishes it in a Finally block, so a
''' failed assertion still closes the form. Modal prompts are answered from a scripted list passed
''' with the action that raises them. Where a test expects a set number of prompts, it counts what
''' Answering returns. Assertions pair what the ListViews show with the rows in the Fields,
''' Features, Bonuses and Testimonials tables.
''' </summary>
Public Class EditingTests
    ''' <summary>
    ''' Indexing with (0) throws when no Template row exists, so calling this before a template is
    ''' chosen fails with an index error instead of a value mismatch.
    ''' </summary>
    Private Shared Function TemplateField(ByVal f As SalesPager.frmSalesB) As String
        Return CStr(PageData(f).Tables("Fields").Select("FieldName='Template'")(0)("FieldData"))
    End Function

    ''' <summary>
    ''' Texts come back in display order, so comparing arrays also checks ordering: after an edit
    ''' the list must read Quick then Cheap, not the reverse.
    ''' </summary>
    Private Shared Function Shown(ByVal list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
    End Function

    ''' <summary>
    ''' With MultiSelect on, setting Selected adds to the current selection, so the old selection is
    ''' cleared first and exactly one row ends up selected for Edit or Delete.
    ''' </summary>
    Private Shared Sub SelectRow(ByVal list As ListView, ByVal index As Integer)
        list.SelectedItems.Clear()
        list.Items(index).Selected = True
    End Sub

    <Fact>
    Public Sub ChoosingATemplateSetsTheFieldTheGraphicsAndGoesOn()
        Dim f = Started()
        Try
            ' Each tuple holds a button, the Template value it must store and whether pnlGraphics
            ' stays enabled; only the third template turns the graphics panel off.
            For Each choice In {(f.btnTemp1, "Template1.html", True), (f.btnTemp2, "Template2.html", True), (f.btnTemp3, "Template3.html", False)}
                Press(choice.Item1)
                Assert.Equal(choice.Item2, TemplateField(f))
                Assert.Equal(choice.Item3, f.pnlGraphics.Enabled)
                Assert.Equal("Headlines", f.TabControl1.SelectedTab.Text)
                Assert.True(f.tbbPrevious.Enabled)
            Next
            ' Three choices still leave one Template row, so a later choice overwrites the field
            ' instead of adding another row.
            Assert.Equal(1, PageData(f).Tables("Fields").Select("FieldName='Template'").Length)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub NextAndPreviousMoveAndStopAtTheEnds()
        Dim f = Started()
        Try
            Assert.False(f.tbbPrevious.Enabled)
            ClickTool(f, "Next")
            Assert.Equal(1, f.TabControl1.SelectedIndex)
            Assert.True(f.tbbPrevious.Enabled)
            ' Stepping until Next turns itself off must land on the last tab, which is named
            ' Finish.
            Do While f.tbbNext.Enabled
                ClickTool(f, "Next")
            Loop
            Assert.Equal("Finish", f.TabControl1.SelectedTab.Text)
            Assert.Equal(f.TabControl1.TabCount - 1, f.TabControl1.SelectedIndex)
            ' One step back from the last tab must turn Next on again.
            ClickTool(f, "Previous")
            Assert.Equal(f.TabControl1.TabCount - 2, f.TabControl1.SelectedIndex)
            Assert.True(f.tbbNext.Enabled)
            Do While f.tbbPrevious.Enabled
                ClickTool(f, "Previous")
            Loop
            Assert.Equal("Templates", f.TabControl1.SelectedTab.Text)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub FontAndColorFollowTheRichBoxAndApplyToSelectionOrWholeBox()
        Dim f = Started()
        Try
            ' The tab is selected and messages are pumped before Focus is called, because a
            ' control that is not yet shown does not take focus.
            f.TabControl1.SelectedTab = f.TabPage3
            Application.DoEvents()
            f.txtMainheading.Focus()
            Application.DoEvents()
            ' A click moves the focus to the toolbar before the button takes it.
            Dim clickFromBox = Sub(text As String)
                                   ' The toolbar is the active control when the button runs, so
                                   ' the form must remember the rich box that had focus last; Font
                                   ' and Color must stay enabled after focus leaves the box.
                                   f.ToolBar1.Focus()
                                   Application.DoEvents()
                                   Assert.Same(f.ToolBar1, f.ActiveControl)
                                   Assert.True(f.tbbFont.Enabled)
                                   Assert.True(f.tbbForeColor.Enabled)
                                   ClickTool(f, text)
                               End Sub
            f.txtMainheading.Text = "Big news today"

            ' Selecting 0 to 3 covers only "Big", the first word of the heading.
            f.txtMainheading.Select(0, 3)
            ' The single FontDialog keeps its Font between calls, so presetting it decides what OK
            ' applies: italic 20-point serif.
            f.FontDialog1.Font = New Font(FontFamily.GenericSerif, 20, FontStyle.Italic)
            Answering({"Cancel"}, Sub() clickFromBox("Font"))
            Assert.False(f.txtMainheading.SelectionFont.Italic)
            Answering({"OK"}, Sub() clickFromBox("Font"))
            Assert.True(f.txtMainheading.SelectionFont.Italic)
            ' Characters 4 to 8 are "news", which must stay upright because the font went only to
            ' the selection.
            f.txtMainheading.Select(4, 4)
            Assert.False(f.txtMainheading.SelectionFont.Italic)

            ' With an empty selection, the chosen color goes to the whole box's ForeColor.
            f.txtMainheading.Select(0, 0)
            f.ColorDialog1.Color = Color.Red
            Answering({"Cancel"}, Sub() clickFromBox("Color"))
            Assert.NotEqual(Color.Red.ToArgb, f.txtMainheading.ForeColor.ToArgb)
            Answering({"OK"}, Sub() clickFromBox("Color"))
            Assert.Equal(Color.Red.ToArgb, f.txtMainheading.ForeColor.ToArgb)

            f.txtSubHeading.Focus()
            Application.DoEvents()
            f.txtSubHeading.Select(0, 0)
            ' The selection moves back into txtMainheading without moving focus, yet the color
            ' goes to txtSubHeading, the box that last had focus, and its empty selection makes
            ' the whole box red.
            f.txtMainheading.Select(0, 3)
            Answering({"OK"}, Sub() clickFromBox("Color"))
            Assert.Equal(Color.Red.ToArgb, f.txtSubHeading.ForeColor.ToArgb)

            f.txtSubHeading.Focus()
            Application.DoEvents()
            ' Choosing a template while a rich box still had focus turns Font and Color off.
            Press(f.btnTemp1)
            Assert.False(f.tbbFont.Enabled)
            Assert.False(f.tbbForeColor.Enabled)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub FeaturesAreSavedEditedAndDeleted()
        Dim f = Started()
        Try
            ' rows is the live table, so later checks see every change made through the form.
            Dim rows = PageData(f).Tables("Features")
            For Each name In {"Fast", "Cheap"}
                f.txtFeature.Text = name
                f.txtFeatureDesc.Text = name & " to use"
                Press(f.btnSaveFeature)
            Next
            Assert.Equal({"Fast", "Cheap"}, Shown(f.lstFeatures))
            ' After a save the input boxes are cleared, ready for the next entry.
            Assert.Equal("", f.txtFeature.Text)

            SelectRow(f.lstFeatures, 0)
            ' Edit loads the selected row into the boxes, and the ID box holds the feature name,
            ' for example Fast, not a number.
            Press(f.btnEditFeature)
            Assert.Equal("Fast", f.txtFeatureID.Text)
            Assert.Equal("Fast to use", f.txtFeatureDesc.Text)
            f.txtFeature.Text = "Quick"
            ' Saving while the ID box is filled updates that row in place; the description loaded
            ' by Edit is written back unchanged.
            Press(f.btnSaveFeature)
            Assert.Equal({"Quick", "Cheap"}, Shown(f.lstFeatures))
            Assert.Equal("Fast to use", rows.Rows(0)("FeatureDescription"))

            SelectRow(f.lstFeatures, 1)
            Press(f.btnDeleteFeature)
            Assert.Equal({"Quick"}, Shown(f.lstFeatures))
            Assert.Equal(1, rows.Rows.Count)

            f.txtFeature.Text = "Alone"
            ' With only a name filled in, one prompt is answered and no row is added, so a feature
            ' needs more than its name.
            Assert.Single(Answering({"OK"}, Sub() Press(f.btnSaveFeature)))
            Assert.Equal(1, rows.Rows.Count)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub TestimonialsAreSavedEditedAndDeleted()
        Dim f = Started()
        Try
            Dim rows = PageData(f).Tables("Testimonials")
            For Each name In {"Ann", "Bob"}
                f.txtTestimonialName.Text = name
                f.txtTestimonialURL.Text = "http://" & name & ".invalid"
                f.txtTestimonial.Text = name & " says yes"
                Press(f.btnSaveTest)
            Next
            Assert.Equal({"Ann", "Bob"}, Shown(f.lstTestimonials))
            ' A testimonial saved with no color gets #ffffcc as its BackColor.
            Assert.Equal("#ffffcc", rows.Rows(0)("BackColor"))

            SelectRow(f.lstTestimonials, 1)
            Press(f.btnEditTest)
            Assert.Equal("Bob", f.txtTestimonialID.Text)
            Assert.Equal("Bob says yes", f.txtTestimonial.Text)
            f.txtTestimonialName.Text = "Robert"
            ' The color changed during an edit is saved to the same row, index 1.
            f.txtTestimonialColor.Text = "#00ff00"
            Press(f.btnSaveTest)
            Assert.Equal({"Ann", "Robert"}, Shown(f.lstTestimonials))
            Assert.Equal("#00ff00", rows.Rows(1)("BackColor"))

            SelectRow(f.lstTestimonials, 0)
            Press(f.btnDeleteTest)
            Assert.Equal({"Robert"}, Shown(f.lstTestimonials))

            f.txtTestimonialName.Text = "Cy"
            ' As with features, a name alone raises one prompt and leaves the count at 1.
            Assert.Single(Answering({"OK"}, Sub() Press(f.btnSaveTest)))
            Assert.Equal(1, rows.Rows.Count)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub BonusesAreSavedEditedAndDeleted()
        Dim f = Started()
        Try
            Dim rows = PageData(f).Tables("Bonuses")
            For Each name In {"Guide", "Video"}
                f.txtBonus.Text = name
                f.txtBonusValue.Text = "$10"
                f.txtBonusDescription.Text = "A " & name
                Press(f.btnSaveBonus)
            Next
            Assert.Equal({"Guide", "Video"}, Shown(f.lstBonuses))
            Assert.Equal("$10", rows.Rows(0)("Value"))

            SelectRow(f.lstBonuses, 0)
            Press(f.btnEditBonus)
            Assert.Equal("Guide", f.txtBonusID.Text)
            Assert.Equal("A Guide", f.txtBonusDescription.Text)
            f.txtBonus.Text = "Handbook"
            f.txtBonusValue.Text = "$20"
            Press(f.btnSaveBonus)
            Assert.Equal({"Handbook", "Video"}, Shown(f.lstBonuses))
            ' Editing row 0 changes its Value from $10 to $20 in the table as well as in the list.
            Assert.Equal("$20", rows.Rows(0)("Value"))

            SelectRow(f.lstBonuses, 1)
            Press(f.btnDeleteBonus)
            Assert.Equal({"Handbook"}, Shown(f.lstBonuses))

            f.txtBonus.Text = "Audio"
            ' A bonus with only a name raises one prompt and is not stored.
            Assert.Single(Answering({"OK"}, Sub() Press(f.btnSaveBonus)))
            Assert.Equal(1, rows.Rows.Count)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub TheFullNameGivesTheFirstName()
        Dim f = Started()
        Try
            ' The first name is the text before the first space, the whole text when there is no
            ' space, and empty for an empty name.
            f.txtFullName.Text = "Ann Lee"
            Assert.Equal("Ann", f.txtFirstName.Text)
            f.txtFullName.Text = "Cher"
            Assert.Equal("Cher", f.txtFirstName.Text)
            f.txtFullName.Text = ""
            Assert.Equal("", f.txtFirstName.Text)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub APageSavedToXmlOpensAgain()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "SalesPagerTest.xml")
        ' The file is removed first so a file left from an earlier run cannot make the Exists
        ' check pass.
        IO.File.Delete(file)
        Dim f = Started()
        Dim g As SalesPager.frmSalesB = Nothing
        Try
            Press(f.btnTemp2)
            f.txtPageTitle.Text = "My page"
            f.txtMainheading.Text = "Headline"
            f.txtMainheading.SelectAll()
            ' The whole heading is colored so reopening can show that formatting survives the
            ' save, not just plain text.
            f.txtMainheading.SelectionColor = Color.Blue
            f.txtFeature.Text = "Fast"
            f.txtFeatureDesc.Text = "Very"
            Press(f.btnSaveFeature)
            f.txtBonus.Text = "Guide"
            f.txtBonusValue.Text = "$10"
            f.txtBonusDescription.Text = "A guide"
            Press(f.btnSaveBonus)
            f.txtTestimonialName.Text = "Ann"
            f.txtTestimonialURL.Text = "http://ann.invalid"
            f.txtTestimonial.Text = "Yes"
            Press(f.btnSaveTest)
            f.SaveFileDialog1.FileName = file
            ' A page with no file name yet answers two prompts on Save: the Yes confirmation and
            ' the save dialog.
            Assert.Equal(2, Answering({"Yes", "Save"}, Sub() ClickTool(f, "Save")).Count)
            Assert.True(IO.File.Exists(file))

            ' A second form opens the file, so nothing held in memory by the first form can make
            ' the checks pass.
            g = Started()
            g.OpenFileDialog1.FileName = file
            Answering({"Open"}, Sub() ClickTool(g, "Open"))
            Assert.Equal("My page", g.txtPageTitle.Text)
            ' Mono's RichTextBox ends the text it reads from RTF with a line break.
            Assert.Equal("Headline", g.txtMainheading.Text.TrimEnd)
            g.txtMainheading.Select(0, 1)
            Assert.Equal(Color.Blue.ToArgb, g.txtMainheading.SelectionColor.ToArgb)
            Assert.Equal({"Fast"}, Shown(g.lstFeatures))
            Assert.Equal({"Guide"}, Shown(g.lstBonuses))
            Assert.Equal({"Ann"}, Shown(g.lstTestimonials))
            Assert.Equal("Template2.html", TemplateField(g))
            ' The private gsTempFile is read by reflection; Template2.html differs from its
            ' starting value, which shows that opening restores it from the stored field.
            Assert.Equal("Template2.html", GetType(SalesPager.frmSalesB).GetField("gsTempFile", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(g))

            ' A field cleared after opening stays cleared when the file opens again.
            g.txtPageTitle.Text = ""
            ' After Open, Save asks only one question and no save dialog, so the opened file name
            ' is reused.
            Assert.Single(Answering({"Yes"}, Sub() ClickTool(g, "Save")))
            Answering({"Open"}, Sub() ClickTool(g, "Open"))
            Assert.Equal("", g.txtPageTitle.Text)
        Finally
            IO.File.Delete(file)
            Finish(f)
            If g IsNot Nothing Then Finish(g)
        End Try
    End Sub

    <Fact>
    Public Sub NewStartsAnEmptyPageAndClosingWithNoChangesDoesNotAsk()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "SalesPagerOld.xml")
        Dim other = IO.Path.Combine(IO.Path.GetTempPath(), "SalesPagerNew.xml")
        Dim f = FilledPage(1)
        Try
            f.SaveFileDialog1.FileName = file
            Answering({"Yes", "Save"}, Sub() ClickTool(f, "Save"))
            ' The saved text is kept to prove later that saving the new page leaves this file
            ' unchanged.
            Dim saved = IO.File.ReadAllText(file)
            f.txtPageTitle.Text = "Changed"

            ' New on a changed page asks one question, and No discards the change; every table,
            ' rich box and list is then empty.
            Assert.Single(Answering({"No"}, Sub() ClickTool(f, "New")))
            Assert.Equal(0, PageData(f).Tables("Features").Rows.Count)
            Assert.Equal(0, PageData(f).Tables("Fields").Rows.Count)
            For Each box In RichBoxes(f)
                Assert.Equal("", box.Text)
            Next
            For Each list In {f.lstFeatures, f.lstBonuses, f.lstTestimonials}
                Assert.Empty(Shown(list))
            Next
            ' New fills the date box with today's weekday name and sets a time.
            Assert.Equal(Now.DayOfWeek.ToString, f.txtDate.Text)
            Assert.NotEqual("", f.txtTime.Text)

            f.txtPageTitle.Text = "Another"
            f.SaveFileDialog1.FileName = other
            ' After New, Save shows the save dialog again, so the earlier file name is not reused.
            Assert.Equal(2, Answering({"Yes", "Save"}, Sub() ClickTool(f, "Save")).Count)
            Assert.Equal(saved, IO.File.ReadAllText(file))
            Assert.True(IO.File.Exists(other))

            ' Closing right after a save raises no prompt, which shows that saving clears the
            ' changed flag; the form is then disposed.
            Assert.Empty(Answering({"Cancel"}, Sub() f.Close()))
            Assert.True(f.IsDisposed)
        Finally
            IO.File.Delete(file)
            IO.File.Delete(other)
            ' Finish runs only when Close did not already dispose the form.
            If Not f.IsDisposed Then Finish(f)
        End Try
    End Sub
End Class
