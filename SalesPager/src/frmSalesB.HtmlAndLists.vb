' Builds the sales page and handles the form's editing of features, bonuses and testimonials, all
' kept in tables of the shared DataSet myDs. issCreateHTML reads the chosen template, replaces
' each %%name%% token with HTML and writes InUse.html. For list tokens it calls issBuildFeature,
' issBuildBonus and issBuildTestimonial. Each of these emits the row at a shared cursor
' (iCurFeatureIndex, iCurBonusIndex or iCurTestimonialIndex) and then advances it, so the cursors
' must be reset before a build. Other tokens are looked up in the Fields table by FieldName. The
' Save, Edit and Delete handlers find rows by their display text, refresh the matching ListView
' and set fDirty, and the toolbar and closing handlers call issSaveFile before discarding work.
Imports System.Xml
Imports System.Data
Partial Public Class frmSalesB
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Returns one feature as a bulleted HTML item and moves the cursor to the next row. Once the
    ''' cursor passes the last row it returns an empty string, so extra calls add nothing to the
    ''' page. After an error the message is shown and the function returns Nothing.
    ''' </summary>
    Public Function issBuildFeature() As String
        Dim myRow As DataRow
        Dim sFeature As String
        Try
            If myDs.Tables("Features").Rows.Count > iCurFeatureIndex Then
                myRow = myDs.Tables("Features").Rows.Item(iCurFeatureIndex)
                sFeature = "<UL><LI><FONT face=""Verdana"" size=""2""><B>" & myRow("Feature") & " - </B>" & myRow("FeatureDescription") & "</LI></UL>"
                ' The cursor advances only when a row was emitted, so the next %%Feature%% token
                ' in the template takes the following row.
                iCurFeatureIndex = iCurFeatureIndex + 1
                Return sFeature
            Else
                Return ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Returns one testimonial as a grey bordered table holding the quoted text, the person's name
    ''' and a link, then advances iCurTestimonialIndex. Past the last row it returns an empty
    ''' string.
    ''' </summary>
    Public Function issBuildTestimonial() As String
        Dim myRow As DataRow
        Dim sTestimonial As String
        Try
            If myDs.Tables("Testimonials").Rows.Count > iCurTestimonialIndex Then

                myRow = myDs.Tables("Testimonials").Rows.Item(iCurTestimonialIndex)
                sTestimonial = ""
                sTestimonial = sTestimonial & "<table borderColor=""#111111"" cellSpacing=""0"" cellPadding=""5"" width=""90%"" bgColor=""#c0c0c0"""
                sTestimonial = sTestimonial & " border=""1"" >"
                sTestimonial = sTestimonial & "<tr>"
                ' The BackColor column holds an HTML color string such as "#ffffcc".
                sTestimonial = sTestimonial & "<td width=""90%"" bgColor=""" & myRow("BackColor") & """><FONT face=""Arial"" size=""2""><FONT face=""Verdana"" size=""2"">" & myRow("Testimonial")
                sTestimonial = sTestimonial & "</FONT>"
                ' The WebSite value serves as both the link target and its visible text.
                sTestimonial = sTestimonial & "<P><FONT face=""Verdana"" size=""2""><B>" & myRow("Name") & " <a target=""_blank"" href=""" & myRow("WebSite") & """>"
                sTestimonial = sTestimonial & myRow("WebSite") & "</a></B></FONT></P>"
                sTestimonial = sTestimonial & "</FONT></td></tr></table><p>&nbsp;</p>"

                iCurTestimonialIndex = iCurTestimonialIndex + 1
                Return sTestimonial
            Else
                Return ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Returns the HTML for the bonus at iCurBonusIndex and advances the cursor. Past the last row
    ''' it returns an empty string.
    ''' </summary>
    Public Function issBuildBonus() As String
        Dim myRow As DataRow
        Dim sBonus As String

        Try
            If myDs.Tables("Bonuses").Rows.Count > iCurBonusIndex Then
                myRow = myDs.Tables("Bonuses").Rows.Item(iCurBonusIndex)

                sBonus = ""

                'We only need to add the yes today line once
                If iCurBonusIndex = 0 Then
                    sBonus = sBonus & "<FONT face=""Verdana"" size=""2"">"

                    ' sBonus1 and sBonus2 are placed as they stand around the fixed YES today!
                    ' text.
                    sBonus = sBonus & "<p align=""center"" class=""copyV"">" & sBonus1
                    sBonus = sBonus & "YES today!</strong></p>"
                    sBonus = sBonus & "<p align=""left"" class=""copyV""><strong>" & sBonus2
                    sBonus = sBonus & "</strong><br>"
                    sBonus = sBonus & "</p>"


                End If


                'Added class name in  paragraph in ><p align="center" class="copyV">
                '*and remove color on Bonus# title in feature desc 
                sBonus = sBonus & "<p align=""left"" class=""copyV""><strong>" & "Bonus #" & iCurBonusIndex + 1 & ": </strong>"
                ' The heading on the line above is numbered from one, and + binds tighter than &.
                ' So index 0 gives "Bonus #1" and index 2 gives "Bonus #3".
                sBonus = sBonus & "	</p>"
                sBonus = sBonus & "</FONT><FONT face=""Arial"" size=""2"">"
                sBonus = sBonus & "	<p align=""left"" class=""copyV"">"



                sBonus = sBonus & "<B><FONT face=""Verdana"" size=""2"" color=""#ff0000"">"
                ' The bonus name is highlighted yellow in bold red and is followed directly by the
                ' Value text, with no separator added between them.
                sBonus = sBonus & "<span style=""BACKGROUND-COLOR: #ffff00"">" & myRow("Bonus") & "</span>"
                sBonus = sBonus & "Value " & myRow("Value") & "</FONT></B></p>"
                sBonus = sBonus & "<FONT face=""Verdana"" size=""2"">" & myRow("Description") & "</FONT>"

                iCurBonusIndex = iCurBonusIndex + 1
                Return sBonus
            Else
                Return ""
            End If

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Fills the current template with the page data, writes it as InUse.html beside the program
    ''' and returns that path, or Nothing after an error. With fPreview True, the written file is
    ''' also opened through the shell.
    ''' </summary>
    Public Function issCreateHTML(ByVal fPreview As Boolean) As String
        Dim fs As System.IO.Stream
        Dim sr As System.IO.StreamReader
        Dim sHTML As String
        Dim sWord As String
        Dim sTemp As String
        Dim sNewFileName As String
        Dim iEnd, iStart, i As Integer
        Dim Encoder As System.Text.UTF8Encoding
        Dim temp() As Byte
        Dim preamble() As Byte
        Dim myRows() As DataRow
        Dim myRow As DataRow

        Try
            ' The builder cursors must start from the first rows on every build. Without this, a
            ' second preview would begin where the first stopped and show no list items.
            iCurBonusIndex = 0
            iCurFeatureIndex = 0
            iCurTestimonialIndex = 0
            'Save dataset
            issSaveToDataset()

            'open template
            sTemp = Application.StartupPath & "\" & gsTempFile
            ' The output name is fixed, so each build replaces the previous work file.
            sNewFileName = Application.StartupPath & "\InUse.html"

            sr = System.IO.File.OpenText(sTemp)
            sHTML = sr.ReadToEnd()
            sr.Close()

            'find first index
            iStart = sHTML.IndexOf("%%")

            'loop through file and replace words
            sWord = ""
            sTemp = ""
            ' Each pass handles the first remaining token, then searches again from the start, so
            ' text inserted by a replacement is scanned too and a value holding %% is read as a
            ' token. Example: in "Hi %%Name%%!" iStart is 3 and iEnd is 9. Substring gives
            ' "%%Name", and stripping % leaves "Name".
            Do While iStart >= 0

                iEnd = sHTML.IndexOf("%%", iStart + 2)
                ' A "%%" with no closing partner leaves iEnd at -1, so Substring throws. The
                ' catch shows the error and the function returns Nothing without writing the file.
                sWord = sHTML.Substring(iStart, iEnd - iStart)
                sWord = sWord.Replace("%", "")

                Select Case sWord
                    Case "Feature"
                        sTemp = issBuildFeature()
                        ' Only this token's span is cut out, joining the text before iStart to the
                        ' text after the closing %%. Any other %%Feature%% tokens stay for later
                        ' passes and take the next rows.
                        sHTML = sHTML.Substring(0, iStart) & sTemp & sHTML.Substring(iEnd + 2)

                    Case "FeatureEND"
                        sTemp = ""
                        ' The loop runs one more time than there are remaining rows, and that last
                        ' call finds no row and adds an empty string. With 3 features and 1
                        ' already used, i goes from 1 to 3, giving the two unused features plus
                        ' one empty string.
                        For i = iCurFeatureIndex To myDs.Tables("Features").Rows.Count
                            sTemp = sTemp & issBuildFeature()
                        Next
                        sHTML = sHTML.Substring(0, iStart) & sTemp & sHTML.Substring(iEnd + 2)

                    Case "Bonus"
                        sTemp = issBuildBonus()
                        sHTML = sHTML.Substring(0, iStart) & sTemp & sHTML.Substring(iEnd + 2)

                    Case "BonusEND"
                        sTemp = ""
                        ' As with FeatureEND, this emits every bonus not yet placed, so a template
                        ' can place some bonuses singly and the rest in one block.
                        For i = iCurBonusIndex To myDs.Tables("Bonuses").Rows.Count
                            sTemp = sTemp & issBuildBonus()
                        Next
                        sHTML = sHTML.Substring(0, iStart) & sTemp & sHTML.Substring(iEnd + 2)


                    Case "Testimonial"
                        sTemp = issBuildTestimonial()
                        sHTML = sHTML.Substring(0, iStart) & sTemp & sHTML.Substring(iEnd + 2)

                    Case "TestimonialEND"
                        sTemp = ""
                        For i = iCurTestimonialIndex To myDs.Tables("Testimonials").Rows.Count
                            sTemp = sTemp & issBuildTestimonial()
                        Next
                        sHTML = sHTML.Substring(0, iStart) & sTemp & sHTML.Substring(iEnd + 2)


                    Case "FooterImage"
                        ' FooterImage is looked up like any other field, but its FieldHTML is
                        ' written with "Background=" in front.
                        myRows = myDs.Tables("Fields").Select("FieldName='" & sWord.Replace("'", "''") & "'")
                        If myRows.GetUpperBound(0) >= 0 Then
                            myRow = myRows(0)
                            sHTML = sHTML.Replace("%%" & sWord & "%%", "Background=" & myRow("FieldHTML"))

                        Else
                            sHTML = sHTML.Replace("%%" & sWord & "%%", "")
                        End If

                    Case Else

                        ' Single quotes are doubled so a name containing one still forms a valid
                        ' filter string. Replace changes every copy of the token at once. A token
                        ' with no matching Fields row is removed, leaving nothing in its place.
                        myRows = myDs.Tables("Fields").Select("FieldName='" & sWord.Replace("'", "''") & "'")
                        If myRows.GetUpperBound(0) >= 0 Then
                            myRow = myRows(0)
                            sHTML = sHTML.Replace("%%" & sWord & "%%", myRow("FieldHTML"))

                        Else
                            sHTML = sHTML.Replace("%%" & sWord & "%%", "")
                        End If
                End Select

                'Ready for the next one
                iStart = sHTML.IndexOf("%%")
            Loop


            'create work file in startup path
            If System.IO.File.Exists(sNewFileName) Then System.IO.File.Delete(sNewFileName)
            ' CreateNew fails if the file already exists, so any earlier copy has to be deleted
            ' first.
            fs = System.IO.File.Open(sNewFileName, System.IO.FileMode.CreateNew)
            ' UTF-8 keeps every character, and the byte order mark written first tells the browser
            ' the file is UTF-8.
            Encoder = New System.Text.UTF8Encoding(True)
            ' The array's upper bound is the byte count minus one, giving exactly GetByteCount
            ' bytes for GetBytes to fill.
            ReDim temp(Encoder.GetByteCount(sHTML) - 1)
            Encoder.GetBytes(sHTML, 0, sHTML.Length, temp, 0)

            'write replaced file
            preamble = Encoder.GetPreamble
            fs.Write(preamble, 0, preamble.Length)
            fs.Write(temp, 0, temp.Length)
            fs.Close()

            If fPreview Then
                ' Process.Start on an .html path opens it with the program the system associates
                ' with that file type.
                System.Diagnostics.Process.Start(sNewFileName)
            End If

            Return sNewFileName

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Function

    ''' <summary>
    ''' Refills lstFeatures with one item per Features row, showing the Feature text. Edit and
    ''' Delete later use that text as the key to find the row.
    ''' </summary>
    Public Sub issBuildFeaturesList()
        Dim myRow As DataRow

        Try
            lstFeatures.Items.Clear()

            For Each myRow In myDs.Tables("Features").Rows

                lstFeatures.Items.Add(myRow("Feature"))

            Next

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern for Bonuses, showing the Bonus column.
    ''' </summary>
    Public Sub issBuildBonusesList()
        Dim myRow As DataRow

        Try
            lstBonuses.Items.Clear()

            For Each myRow In myDs.Tables("Bonuses").Rows

                lstBonuses.Items.Add(myRow("Bonus"))

            Next

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same pattern for Testimonials, showing the Name column, which Edit matches on.
    ''' </summary>
    Public Sub issBuildTestimonialsList()
        Dim myRow As DataRow

        Try
            lstTestimonials.Items.Clear()

            For Each myRow In myDs.Tables("Testimonials").Rows

                lstTestimonials.Items.Add(myRow("Name"))

            Next

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the setup routines in this fixed order when the form first loads, ending with a fresh
    ''' page.
    ''' </summary>
    Private Sub frmSalesB_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        issLoadINIFile()
        issLoadTempThumbs()
        issSetupHandlers()
        issCreateNewPage()
    End Sub

    ''' <summary>
    ''' Each template button stores its template name through issSelectTemplate, then moves to the
    ''' next step as the Next toolbar button does.
    ''' </summary>
    Private Sub btnTemp1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemp1.Click
        issSelectTemplate("Template1.html")
        issNext()
    End Sub
    Private Sub btnTemp2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemp2.Click
        issSelectTemplate("Template2.html")
        issNext()
    End Sub

    Private Sub btnTemp3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTemp3.Click
        issSelectTemplate("Template3.html")
        issNext()
    End Sub

    ''' <summary>
    ''' Dispatches on the button's caption, so renaming a toolbar button changes which case it
    ''' reaches. New and Open, like closing the form, call issSaveFile first and continue only when
    ''' it returns True.
    ''' </summary>
    Private Sub ToolBar1_ButtonClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles ToolBar1.ButtonClick
        Dim myRows() As DataRow
        Dim myRow As DataRow
        Dim myResponse As DialogResult

        Select Case e.Button.Text
            Case "New"
                If issSaveFile() Then
                    issCreateNewPage()
                    ' Shows the empty page as Open shows a file. That clears Day and Time, so the
                    ' page is made once more to set them; the next Save asks for a name.
                    issLoadFromDataSet()
                    issCreateNewPage()
                    gsOpenFileName = ""
                    fDirty = False
                End If
            Case "Open"

                If issSaveFile() Then

                    Me.OpenFileDialog1.Filter = "Sales Files|*.xml"
                    myResponse = Me.OpenFileDialog1.ShowDialog()
                    If myResponse <> DialogResult.Cancel Then
                        issCreateNewPage()
                        ' ReadXml with ReadSchema reads the table layout from the file as well as
                        ' the rows, loading them into the dataset the new page just set up.
                        myDs.ReadXml(Me.OpenFileDialog1.FileName, XmlReadMode.ReadSchema)
                        gsOpenFileName = OpenFileDialog1.FileName()
                        ' The template name is stored as a Fields row named Template. If the file
                        ' lacks one, gsTempFile keeps the template chosen before.
                        myRows = myDs.Tables("Fields").Select("FieldName='Template'")
                        If myRows.GetUpperBound(0) >= 0 Then
                            myRow = myRows(0)
                            gsTempFile = myRow("FieldData")
                        End If
                    End If

                    ' These two steps run even when the dialog was cancelled, so the form reloads
                    ' the current dataset and is marked clean.
                    fDirty = False
                    issLoadFromDataSet()
                End If

            Case "Save"

                If issSaveFile() Then
                    fDirty = False
                End If
            Case "Next"
                issNext()
            Case "Previous"
                issPrev()
            Case "Preview"
                issCreateHTML(True)
            Case "Font"
                ' Cancel changes nothing. With no selection, the whole box's font changes.
                If Me.FontDialog1.ShowDialog() = DialogResult.Cancel Then Exit Select
                fDirty = True
                ' txtCurTextBox is a rich text box, so a selection can take its own font while the
                ' rest of the text keeps its current font.
                If txtCurTextBox.SelectedText.Length > 0 Then
                    txtCurTextBox.SelectionFont = Me.FontDialog1.Font
                Else
                    txtCurTextBox.Font = Me.FontDialog1.Font
                End If


            Case "Color"
                ' As with Font, Cancel changes nothing.
                If Me.ColorDialog1.ShowDialog() = DialogResult.Cancel Then Exit Select
                fDirty = True
                If txtCurTextBox.SelectedText.Length > 0 Then
                    txtCurTextBox.SelectionColor = Me.ColorDialog1.Color
                Else
                    txtCurTextBox.ForeColor = Me.ColorDialog1.Color
                End If

            Case "Exit", "Close"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Sets the first name to the text before the first space. "Mary Ann Lee" gives "Mary", a name
    ''' with no space is copied whole, and a leading space, as in " Mary", gives an empty first
    ''' name.
    ''' </summary>
    Private Sub txtFullName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtFullName.TextChanged
        Dim iSpace As Integer

        If txtFullName.Text <> "" Then
            iSpace = txtFullName.Text.IndexOf(" ")
            If iSpace >= 0 Then
                txtFirstName.Text = txtFullName.Text.Substring(0, iSpace).TrimEnd
            Else
                txtFirstName.Text = txtFullName.Text
            End If
        Else
            txtFirstName.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Clearing txtFeatureID makes the next Save add a new row rather than update an existing one.
    ''' </summary>
    Private Sub btnAddFeature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddFeature.Click
        Try
            txtFeatureDesc.Text = ""
            txtFeature.Text = ""
            txtFeatureID.Text = ""
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' When issSaveFile returns False, the form stays open.
    ''' </summary>
    Private Sub frmSalesB_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If Not issSaveFile() Then
            e.Cancel = True
        Else
            e.Cancel = False
        End If
    End Sub

    Private Sub btnAddTestimonial_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddTestimonial.Click
        Try
            txtTestimonial.Text = ""
            txtTestimonialURL.Text = ""
            txtTestimonialName.Text = ""
            txtTestimonialID.Text = ""
            ' The text and the back color must name the same color: #ffffcc and (255, 255, 204)
            ' are one value, and Save stores them as BackColor and ColorStr.
            txtTestimonialColor.Text = "#ffffcc"
            txtTestimonialColor.BackColor = Color.FromArgb(255, 255, 204)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Both fields must be filled. txtFeatureID holds the Feature name loaded by Edit, so a
    ''' matching row is updated, which lets a feature be renamed. With no match, as after Add, a new
    ''' row is appended. Where two features share a name, only the first match is changed.
    ''' </summary>
    Private Sub btnSaveFeature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveFeature.Click
        Dim myRow As DataRow
        Dim myRows() As DataRow

        If txtFeature.Text <> "" And txtFeatureDesc.Text <> "" Then

            myRows = myDs.Tables("Features").Select("Feature='" & txtFeatureID.Text.Replace("'", "''") & "'")
            If myRows.GetUpperBound(0) >= 0 Then
                myRow = myRows(0)
                myRow("FeatureDescription") = txtFeatureDesc.Text
                myRow("Feature") = txtFeature.Text
            Else
                myRow = myDs.Tables("Features").NewRow
                myRow("Feature") = txtFeature.Text
                myRow("FeatureDescription") = txtFeatureDesc.Text

                myDs.Tables("Features").Rows.Add(myRow)

            End If

            fDirty = True
            issBuildFeaturesList()
            txtFeatureDesc.Text = ""
            txtFeature.Text = ""
            txtFeatureID.Text = ""

        Else
            MessageBox.Show("Missing information.  Please fill out all Feature fields before saving.")
        End If
    End Sub

    ''' <summary>
    ''' Copies the first selected feature into the edit boxes and puts its current name in
    ''' txtFeatureID, so Save updates this row.
    ''' </summary>
    Private Sub btnEditFeature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditFeature.Click
        Dim myRow As DataRow
        Dim myRows() As DataRow
        Dim myitem As ListViewItem

        Try
            If lstFeatures.SelectedItems.Count > 0 Then

                myitem = lstFeatures.SelectedItems(0)
                myRows = myDs.Tables("Features").Select("Feature='" & myitem.Text.Replace("'", "''") & "'")
                If myRows.GetUpperBound(0) >= 0 Then
                    myRow = myRows(0)
                    txtFeatureID.Text = myRow("Feature")
                    txtFeatureDesc.Text = myRow("FeatureDescription")
                    txtFeature.Text = myRow("Feature")
                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Deletes the first row whose Feature equals the selected item's text, then refreshes the
    ''' list.
    ''' </summary>
    Private Sub btnDeleteFeature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteFeature.Click
        Dim myRow As DataRow
        Dim myRows() As DataRow
        Dim myitem As ListViewItem

        Try
            If lstFeatures.SelectedItems.Count > 0 Then

                myitem = lstFeatures.SelectedItems(0)
                myRows = myDs.Tables("Features").Select("Feature='" & myitem.Text.Replace("'", "''") & "'")
                If myRows.GetUpperBound(0) >= 0 Then
                    myRow = myRows(0)
                    myRow.Delete()
                    fDirty = True
                    issBuildFeaturesList()

                End If

            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Double-clicking or pressing Enter on a list item acts as the Edit button.
    ''' </summary>
    Private Sub lstFeatures_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFeatures.ItemActivate

        btnEditFeature.PerformClick()

    End Sub

    ''' <summary>
    ''' All four fields are required. As with features, txtTestimonialID holds the Name loaded by
    ''' Edit and decides between update and insert.
    ''' </summary>
    Private Sub btnSaveTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTest.Click
        Dim myRow As DataRow
        Dim myRows() As DataRow

        Try
            If txtTestimonialColor.Text <> "" And txtTestimonial.Text <> "" And txtTestimonialName.Text <> "" And txtTestimonialURL.Text <> "" Then

                myRows = myDs.Tables("Testimonials").Select("Name='" & txtTestimonialID.Text.Replace("'", "''") & "'")
                If myRows.GetUpperBound(0) >= 0 Then
                    myRow = myRows(0)
                    myRow("Testimonial") = txtTestimonial.Text
                    myRow("WebSite") = txtTestimonialURL.Text
                    myRow("Name") = txtTestimonialName.Text
                    myRow("BackColor") = txtTestimonialColor.Text
                    ' ColorStr keeps the box's color as an ARGB integer for restoring the editor.
                    ' BackColor keeps the text that is written into the page HTML.
                    myRow("ColorStr") = txtTestimonialColor.BackColor.ToArgb
                Else
                    myRow = myDs.Tables("Testimonials").NewRow
                    myRow("Name") = txtTestimonialName.Text
                    myRow("Testimonial") = txtTestimonial.Text
                    myRow("WebSite") = txtTestimonialURL.Text
                    myRow("BackColor") = txtTestimonialColor.Text
                    myRow("ColorStr") = txtTestimonialColor.BackColor.ToArgb
                    myDs.Tables("Testimonials").Rows.Add(myRow)

                End If
                issBuildTestimonialsList()
                fDirty = True
                txtTestimonial.Text = ""
                txtTestimonialURL.Text = ""
                txtTestimonialName.Text = ""
                txtTestimonialID.Text = ""
                txtTestimonialColor.Text = "#ffffcc"
                txtTestimonialColor.BackColor = Color.FromArgb(255, 255, 204)
            Else
                MessageBox.Show("Fields not filed out.  Please enter information in each Testimonial field.")

            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub




    ''' <summary>
    ''' Loads the first selected testimonial into the editors and restores the color box from the
    ''' saved ARGB integer.
    ''' </summary>
    Private Sub btnEditTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditTest.Click
        Dim myRow As DataRow
        Dim myRows() As DataRow
        Dim myitem As ListViewItem

        Try
            If lstTestimonials.SelectedItems.Count > 0 Then

                myitem = lstTestimonials.SelectedItems(0)
                myRows = myDs.Tables("Testimonials").Select("Name='" & myitem.Text.Replace("'", "''") & "'")
                If myRows.GetUpperBound(0) >= 0 Then
                    myRow = myRows(0)
                    txtTestimonialID.Text = myRow("Name")
                    txtTestimonialName.Text = myRow("Name")
                    txtTestimonialURL.Text = myRow("WebSite")
                    txtTestimonial.Text = myRow("Testimonial")
                    txtTestimonialColor.Text = myRow("BackColor")
                    txtTestimonialColor.BackColor = Color.FromArgb(CInt(myRow("ColorStr")))
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
