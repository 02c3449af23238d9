' Handles the parts of the sales-page form that edit testimonials and bonuses, pick graphic files
' and colors, and export the page as a project folder. Edits go to the Testimonials and Bonuses
' tables of the shared myDs DataSet, each change sets fDirty, and issBuildTestimonialsList or
' issBuildBonusesList redraws the list from its table. Bonus editing is a cycle: Edit copies a row
' into the text boxes and keeps its key in txtBonusID, Save updates the row with that key or adds
' one when none matches, and New clears the boxes including the key. Export copies the chosen
' graphics next to the generated index.html.
Imports System.IO

Partial Public Class frmSalesB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the first Testimonials row whose Name equals the selected item's text, then redraws
    ''' the list and resets the editor to blank fields with the default color, even when no row
    ''' matched.
    ''' </summary>
    Private Sub btnDeleteTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteTest.Click
        Try
            Dim mylstvitem As ListViewItem
            Dim myDataRow As DataRow
            Dim myDataRows() As DataRow
            If lstTestimonials.SelectedItems.Count > 0 Then
                mylstvitem = lstTestimonials.SelectedItems.Item(0)

                ' Doubling single quotes keeps the filter literal valid, so a name like O'Neil
                ' becomes Name='O''Neil'.
                myDataRows = myDs.Tables("Testimonials").Select("Name='" & Replace(mylstvitem.Text, "'", "''") & "'")
                ' GetUpperBound(0) is -1 for an empty result, so this branch runs only when at
                ' least one row matched.
                If myDataRows.GetUpperBound(0) >= 0 Then
                    myDataRow = myDataRows(0)
                    myDataRow.Delete()
                    fDirty = True
                End If
                issBuildTestimonialsList()

                txtTestimonial.Text = ""
                txtTestimonialURL.Text = ""
                txtTestimonialName.Text = ""
                txtTestimonialID.Text = ""
                txtTestimonialColor.Text = "#ffffcc"

                ' Read as hex pairs, #ffffcc is red 255, green 255, blue 204, so the box's
                ' background matches the color text just written.
                txtTestimonialColor.BackColor = Color.FromArgb(255, 255, 204)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Activating an item runs the Edit button's Click handler, so both paths share one routine.
    ''' </summary>
    Private Sub lstTestimonials_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstTestimonials.ItemActivate
        btnEditTest.PerformClick()
    End Sub


    ''' <summary>
    ''' Clearing txtBonusID matters most: Save looks rows up by that key, so the next save no longer
    ''' targets the last edited bonus.
    ''' </summary>
    Private Sub btnNewBonus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNewBonus.Click
        txtBonus.Text = ""
        txtBonusDescription.Text = ""
        txtBonusValue.Text = ""
        txtBonusID.Text = ""
    End Sub

    Private Sub btnSaveBonus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveBonus.Click
        Try
            Dim myDataRow As DataRow
            Dim myDataRows() As DataRow

            ' All three fields must be filled; txtBonusID is not checked because it only decides
            ' between update and insert.
            If txtBonusValue.Text <> "" And txtBonusDescription.Text <> "" And txtBonus.Text <> "" Then

                ' The lookup uses txtBonusID, the name the row had when Edit loaded it, not the
                ' possibly retyped txtBonus, so renaming works: after editing Ebook and changing
                ' the name to Free Ebook, the save finds Bonus='Ebook' and rewrites that row. With
                ' no match a new row is appended.
                myDataRows = myDs.Tables("Bonuses").Select("Bonus='" & Replace(txtBonusID.Text, "'", "''") & "'")
                If myDataRows.GetUpperBound(0) >= 0 Then
                    myDataRow = myDataRows(0)
                    myDataRow("Bonus") = txtBonus.Text
                    myDataRow("Value") = txtBonusValue.Text
                    myDataRow("Description") = txtBonusDescription.Text
                Else
                    myDataRow = myDs.Tables("Bonuses").NewRow
                    myDataRow("Bonus") = txtBonus.Text
                    myDataRow("value") = txtBonusValue.Text
                    myDataRow("Description") = txtBonusDescription.Text
                    myDs.Tables("Bonuses").Rows.Add(myDataRow)
                End If

                issBuildBonusesList()

                fDirty = True

                ' Clearing the key along with the fields ends the edit, so a later save without
                ' pressing Edit inserts a new row.
                txtBonus.Text = ""
                txtBonusValue.Text = ""
                txtBonusDescription.Text = ""
                txtBonusID.Text = ""
            Else
                MessageBox.Show("Missing information.  Please fill out all bonus fields and click save.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Loads the selected bonus into the editor; txtBonusID gets the same name as txtBonus but
    ''' keeps it when the user retypes the name, which is how Save finds the original row.
    ''' </summary>
    Private Sub btnEditBonus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditBonus.Click
        Try
            Dim mylstvitem As ListViewItem
            Dim myDataRow As DataRow
            Dim myDataRows() As DataRow

            If lstBonuses.SelectedItems.Count > 0 Then
                mylstvitem = lstBonuses.SelectedItems.Item(0)

                myDataRows = myDs.Tables("Bonuses").Select("Bonus='" & Replace(mylstvitem.Text, "'", "''") & "'")
                If myDataRows.GetUpperBound(0) >= 0 Then
                    myDataRow = myDataRows(0)

                    ' These assignments convert field values to text implicitly; a DBNull in a
                    ' column makes the conversion throw and the catch reports it, while boxes
                    ' assigned before the failure keep their new text.
                    txtBonus.Text = myDataRow("Bonus")
                    txtBonusValue.Text = myDataRow("Value")
                    txtBonusDescription.Text = myDataRow("Description")
                    txtBonusID.Text = myDataRow("Bonus")
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the first Bonuses row matching the selected item and redraws the list whether or not
    ''' a row matched.
    ''' </summary>
    Private Sub btnDeleteBonus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteBonus.Click
        Try
            Dim mylstvitem As ListViewItem
            Dim myDataRow As DataRow
            Dim myDataRows() As DataRow

            If lstBonuses.SelectedItems.Count > 0 Then
                mylstvitem = lstBonuses.SelectedItems.Item(0)

                myDataRows = myDs.Tables("Bonuses").Select("Bonus='" & Replace(mylstvitem.Text, "'", "''") & "'")
                If myDataRows.GetUpperBound(0) >= 0 Then
                    myDataRow = myDataRows(0)
                    myDataRow.Delete()
                    fDirty = True
                End If
                issBuildBonusesList()

            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The graphic pickers share OpenFileDialog1 and set its filter each time; the filter pairs a
    ''' label with patterns, so the first choice lists .jpg, .bmp and .gif files. Any result other
    ''' than Cancel writes the chosen path into the box.
    ''' </summary>
    Private Sub btnGetHeaderGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetHeaderGraphic.Click
        Dim myResponse As DialogResult

        OpenFileDialog1.Filter = "Graphic Files|*.jpg;*.bmp;*.gif|All Files|*.*"


        myResponse = OpenFileDialog1.ShowDialog
        If myResponse <> DialogResult.Cancel Then
            txtHeaderGraphics.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnGetFooterGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetFooterGraphic.Click
        Dim myResponse As DialogResult

        OpenFileDialog1.Filter = "Graphic Files|*.jpg;*.bmp;*.gif|All Files|*.*"


        myResponse = OpenFileDialog1.ShowDialog
        If myResponse <> DialogResult.Cancel Then
            txtFooterGraphics.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnGetECover_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetECover.Click
        Dim myResponse As DialogResult

        OpenFileDialog1.Filter = "Graphic Files|*.jpg;*.bmp;*.gif|All Files|*.*"

        myResponse = OpenFileDialog1.ShowDialog
        If myResponse <> DialogResult.Cancel Then
            txtECover.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' txtBackGraphics also receives color text from btnGetBackColor, so this box can hold either a
    ''' file path or a color.
    ''' </summary>
    Private Sub btnGetBackGraphic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetBackGraphic.Click
        Dim myResponse As DialogResult

        OpenFileDialog1.Filter = "Graphic Files|*.jpg;*.bmp;*.gif|All Files|*.*"

        myResponse = OpenFileDialog1.ShowDialog
        If myResponse <> DialogResult.Cancel Then
            txtBackGraphics.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Exports to savedprojects\&lt;project&gt; under the application folder: graphics go into an
    ''' images subfolder, the HTML is built with relative image links, the boxes get their original
    ''' paths back, and the generated file is copied in as index.html.
    ''' </summary>
    Private Sub btnSaveHTML_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveHTML.Click
        ' InputBox returns an empty string on Cancel or no input, and the whole export is skipped
        ' then.
        Dim myProjectName As String = InputBox("Enter the name of your project")
        Dim myHTML As String
        Dim myDestinationPath As String
        Dim myDestinationFilePath As String

        Dim myGraphicsPath As String
        Dim myCurrentGraphic As String

        Dim myOriginalHeaderGraphics As String
        Dim myOriginalFooterGraphics As String
        Dim myOriginalECover As String
        Dim myOriginalBackGraphics As String

        If myProjectName <> "" Then
            myDestinationPath = Application.StartupPath & "\savedprojects"
            myGraphicsPath = myDestinationPath & "\" & myProjectName & "\images"

            If Not Directory.Exists(myDestinationPath) Then
                Directory.CreateDirectory(myDestinationPath)
            End If

            myDestinationPath = myDestinationPath & "\" & myProjectName

            If Not Directory.Exists(myDestinationPath) Then
                Directory.CreateDirectory(myDestinationPath)
            End If

            myDestinationFilePath = myDestinationPath & "\index.html"

            If File.Exists(myDestinationFilePath) Then
                File.Delete(myDestinationFilePath)
            End If

            If Not Directory.Exists(myGraphicsPath) Then
                Directory.CreateDirectory(myGraphicsPath)
            End If

            ' Only a box naming an existing file is handled: the file is copied into images under
            ' a lower-cased name and the box text becomes the relative link, so C:\Art\Logo.JPG
            ' turns into images\logo.jpg on disk and images/logo.jpg in the box. The original path
            ' is kept for restoring afterwards.
            If File.Exists(txtHeaderGraphics.Text) Then
                myCurrentGraphic = myGraphicsPath & "\" & Path.GetFileName(txtHeaderGraphics.Text).ToLower
                File.Copy(txtHeaderGraphics.Text, myCurrentGraphic, True)
                myOriginalHeaderGraphics = txtHeaderGraphics.Text
                txtHeaderGraphics.Text = ("images/" & Path.GetFileName(txtHeaderGraphics.Text)).ToLower
            End If

            If File.Exists(txtFooterGraphics.Text) Then
                myCurrentGraphic = myGraphicsPath & "\" & Path.GetFileName(txtFooterGraphics.Text).ToLower
                File.Copy(txtFooterGraphics.Text, myCurrentGraphic, True)
                myOriginalFooterGraphics = txtFooterGraphics.Text
                txtFooterGraphics.Text = ("images/" & Path.GetFileName(txtFooterGraphics.Text)).ToLower
            End If

            If File.Exists(txtECover.Text) Then
                myCurrentGraphic = myGraphicsPath & "\" & Path.GetFileName(txtECover.Text).ToLower
                File.Copy(txtECover.Text, myCurrentGraphic, True)
                myOriginalECover = txtECover.Text
                txtECover.Text = ("images/" & Path.GetFileName(txtECover.Text)).ToLower
            End If

            ' When the background box holds a color from btnGetBackColor, File.Exists is false and
            ' the color text reaches the HTML unchanged.
            If File.Exists(txtBackGraphics.Text) Then
                myCurrentGraphic = myGraphicsPath & "\" & Path.GetFileName(txtBackGraphics.Text).ToLower
                File.Copy(txtBackGraphics.Text, myCurrentGraphic, True)
                myOriginalBackGraphics = txtBackGraphics.Text
                txtBackGraphics.Text = ("images/" & Path.GetFileName(txtBackGraphics.Text)).ToLower
            End If

            ' issCreateHTML reads the form while the boxes hold relative links; its return value
            ' is used below as the path of the file to copy.
            myHTML = issCreateHTML(False)

            ' When a graphic was not copied its myOriginal variable was never assigned, so ez's
            ' ToString throws on Nothing and the catch returns the current text; when it was
            ' copied, the absolute path comes back so later exports can find the source file
            ' again.
            txtHeaderGraphics.Text = ez(myOriginalHeaderGraphics, txtHeaderGraphics.Text)
            txtFooterGraphics.Text = ez(myOriginalFooterGraphics, txtFooterGraphics.Text)
            txtECover.Text = ez(myOriginalECover, txtECover.Text)
            txtBackGraphics.Text = ez(myOriginalBackGraphics, txtBackGraphics.Text)

            ' Overwrite is on, so a repeated export with the same project name replaces
            ' index.html.
            File.Copy(myHTML, myDestinationFilePath, True)

            MessageBox.Show("Index.html can be found at " & myDestinationFilePath & ".  The contents of this directory should be uploaded to your web server.")

        End If
    End Sub

    Private Sub txtMainheading_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtMainheading.TextChanged

    End Sub


    ''' <summary>
    ''' Turns the chosen color into HTML color text by coloring all of txtColor's text, converting
    ''' its RTF with rtf2html3 and cutting out the value after color=. The +7 skips the six
    ''' characters of color= and one more, and the length stops one character before the next space;
    ''' for output such as color="#336699" followed by a space, start lands on # and the result is
    ''' #336699.
    ''' </summary>
    Private Sub btnGetBorderColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetBorderColor.Click
        Dim strText As String
        Dim start, Last As Integer

        ' Cancel leaves the box and fDirty untouched.
        If ColorDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        txtBorderColor.BackColor = ColorDialog1.Color

        txtColor.SelectAll()
        txtColor.SelectionColor = ColorDialog1.Color
        strText = rtf2html3(txtColor.Rtf, "")
        start = strText.IndexOf("color=") + 7
        Last = strText.IndexOf(" ", start)
        txtBorderColor.Text = strText.Substring(start, Last - start - 1)

        fDirty = True
    End Sub

    ''' <summary>
    ''' Same extraction as the border picker, but the result goes into txtBackGraphics, the box that
    ''' otherwise holds the background image path.
    ''' </summary>
    Private Sub btnGetBackColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetBackColor.Click
        Dim strText As String
        Dim start, Last As Integer

        If ColorDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        txtBackGraphics.BackColor = ColorDialog1.Color

        txtColor.SelectAll()
        txtColor.SelectionColor = ColorDialog1.Color
        strText = rtf2html3(txtColor.Rtf, "")
        start = strText.IndexOf("color=") + 7
        Last = strText.IndexOf(" ", start)
        txtBackGraphics.Text = strText.Substring(start, Last - start - 1)

        fDirty = True
    End Sub


    ''' <summary>
    ''' Same extraction, feeding the testimonial color box that btnDeleteTest resets to #ffffcc.
    ''' </summary>
    Private Sub btnGetTestimonialColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetTestimonialColor.Click
        Dim strText As String
        Dim start, Last As Integer

        If ColorDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        txtTestimonialColor.BackColor = ColorDialog1.Color

        txtColor.SelectAll()
        txtColor.SelectionColor = ColorDialog1.Color
        strText = rtf2html3(txtColor.Rtf, "")
        start = strText.IndexOf("color=") + 7
        Last = strText.IndexOf(" ", start)
        txtTestimonialColor.Text = strText.Substring(start, Last - start - 1)

        fDirty = True
    End Sub

    ''' <summary>
    ''' Same extraction for the guarantee color box.
    ''' </summary>
    Private Sub btnGetGuaranteeColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGetGuaranteeColor.Click
        Dim strText As String
        Dim start, Last As Integer

        If ColorDialog1.ShowDialog() = DialogResult.Cancel Then Exit Sub
        txtGuaranteeColor.BackColor = ColorDialog1.Color

        txtColor.SelectAll()
        txtColor.SelectionColor = ColorDialog1.Color
        strText = rtf2html3(txtColor.Rtf, "")
        start = strText.IndexOf("color=") + 7
        Last = strText.IndexOf(" ", start)
        txtGuaranteeColor.Text = strText.Substring(start, Last - start - 1)


        fDirty = True
    End Sub


    Private Sub txtGuaranteeColor_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGuaranteeColor.TextChanged

    End Sub
End Class
