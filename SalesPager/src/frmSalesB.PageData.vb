' Drives a tabbed editor for building a sales page whose content lives in the shared DataSet myDs.
' issSetupDataset defines its four tables, issSaveField and issLoadField move each control's
' content to and from a "Fields" row keyed by FieldName, and issSaveToDataset and
' issLoadFromDataSet apply those two across the whole form. issLoadFile and issSaveFile read and
' write myDs as XML with its schema. fDirty records unsaved edits; issSaveFile refreshes the
' DataSet from the controls first, so the flag reflects what is on screen before the user is
' asked. Around this, the form reads header settings from an INI file, steps between tabs with
' matching Prev/Next states, paints a gradient behind each page, and enables the font buttons
' while a rich text box has focus.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color


Partial Public Class frmSalesB
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the window title, the header graphic to show in wbMainGraphic, and the two bonus texts
    ''' from the HeaderInfo section of Config.ini in the program folder. An exception stops the
    ''' remaining reads and is only shown to the user, so sBonus1 and sBonus2 can keep their earlier
    ''' values.
    ''' </summary>
    Sub issLoadINIFile()
        Dim sFile As String
        Try
            sFile = Application.StartupPath & "\Config.ini"
            Me.Text = basINIAccess.issINIRead(sFile, "HeaderInfo", "appname", "Sales Pager")
            wbMainGraphic.Navigate2(basINIAccess.issINIRead(sFile, "HeaderInfo", "header", ""))
            sBonus1 = basINIAccess.issINIRead(sFile, "HeaderInfo", "Bonus1", "Since I know it's 100% to your benefit to act right away, I want to sweeten the pot and give you every possible reason to say YES today!")
            sBonus2 = basINIAccess.issINIRead(sFile, "HeaderInfo", "Bonus2", "If you respond immediately, you'll also receive the following:")
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    Sub issNext()
        ' No bounds check: the caller must only call this when the next button is enabled.
        ' The next button is disabled on the Finish tab to keep the index in range.
        TabControl1.SelectedTab = TabControl1.TabPages(TabControl1.SelectedIndex + 1)
        ' The toolbar state is chosen by tab caption, not index, so renaming the "Templates" or
        ' "Finish" page breaks the Prev and Next toggling here and in issPrev.
        If TabControl1.SelectedTab.Text = "Templates" Then
            Me.ToolBar1.Buttons(VB_PREV_BUTTON_INDEX).Enabled = False
        Else
            Me.ToolBar1.Buttons(VB_PREV_BUTTON_INDEX).Enabled = True
        End If
        If TabControl1.SelectedTab.Text = "Finish" Then
            Me.ToolBar1.Buttons(VB_NEXT_BUTTON_INDEX).Enabled = False
        Else
            Me.ToolBar1.Buttons(VB_NEXT_BUTTON_INDEX).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Mirrors issNext in the other direction, with the same caption checks; the two must be
    ''' changed together so the buttons agree whichever way the user arrives at a tab.
    ''' </summary>
    Sub issPrev()
        ' The previous button is disabled on the Templates tab, so this is only reached when a
        ' previous tab exists.
        TabControl1.SelectedTab = TabControl1.TabPages(TabControl1.SelectedIndex - 1)
        If TabControl1.SelectedTab.Text = "Templates" Then
            Me.ToolBar1.Buttons(VB_PREV_BUTTON_INDEX).Enabled = False
        Else
            Me.ToolBar1.Buttons(VB_PREV_BUTTON_INDEX).Enabled = True
        End If
        If TabControl1.SelectedTab.Text = "Finish" Then
            Me.ToolBar1.Buttons(VB_NEXT_BUTTON_INDEX).Enabled = False
        Else
            Me.ToolBar1.Buttons(VB_NEXT_BUTTON_INDEX).Enabled = True
        End If
    End Sub
    ''' <summary>
    ''' Each thumbnail comes from a fixed file name in the program folder. A failure stops the later
    ''' loads, so if Template2.jpg cannot be read, PictureBox1 shows its image but PictureBox2 and
    ''' PictureBox3 do not.
    ''' </summary>
    Sub issLoadTempThumbs()
        Try
            PictureBox1.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(Application.StartupPath, "Template1.jpg"))
            PictureBox2.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(Application.StartupPath, "Template2.jpg"))
            PictureBox3.Image = System.Drawing.Image.FromFile(System.IO.Path.Combine(Application.StartupPath, "Template3.jpg"))
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Builds the schema in place of one read from a file. Every column is a string, so colours and
    ''' prices are stored as text. In "Fields" each page field is one row: FieldData holds the plain
    ''' text, FieldRTF the rich text and FieldHTML the converted markup. Adding a table name that
    ''' myDs already has throws, so this must run on a fresh DataSet, which is why issCreateNewPage
    ''' replaces myDs before calling it.
    ''' </summary>
    Sub issSetupDataset()
        Dim dt As System.Data.DataTable
        Try
            dt = New System.Data.DataTable("Fields")
            dt.Columns.Add(New System.Data.DataColumn("FieldName", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("FieldData", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("FieldHTML", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("FieldRTF", Type.GetType("System.String")))
            myDs.Tables.Add(dt)

            dt = New System.Data.DataTable("Features")
            dt.Columns.Add(New System.Data.DataColumn("Feature", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("FeatureDescription", Type.GetType("System.String")))
            myDs.Tables.Add(dt)

            dt = New System.Data.DataTable("Testimonials")
            dt.Columns.Add(New System.Data.DataColumn("Name", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("WebSite", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("Testimonial", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("BackColor", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("ColorStr", Type.GetType("System.String")))
            myDs.Tables.Add(dt)

            dt = New System.Data.DataTable("Bonuses")
            dt.Columns.Add(New System.Data.DataColumn("Value", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("Description", Type.GetType("System.String")))
            dt.Columns.Add(New System.Data.DataColumn("Bonus", Type.GetType("System.String")))
            myDs.Tables.Add(dt)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Attaches handlers without checking for earlier ones, so a second call would run each handler
    ''' twice per event. Eleven surfaces, the ten tab pages and the form, share one painter, and
    ''' eighteen boxes share one Enter/Leave pair.
    ''' </summary>
    Sub issSetupHandlers()
        AddHandler TabPage1.Paint, AddressOf issPaintTab
        AddHandler TabPage2.Paint, AddressOf issPaintTab
        AddHandler TabPage3.Paint, AddressOf issPaintTab
        AddHandler TabPage4.Paint, AddressOf issPaintTab
        AddHandler TabPage5.Paint, AddressOf issPaintTab
        AddHandler TabPage6.Paint, AddressOf issPaintTab
        AddHandler TabPage7.Paint, AddressOf issPaintTab
        AddHandler TabPage8.Paint, AddressOf issPaintTab
        AddHandler TabPage9.Paint, AddressOf issPaintTab
        AddHandler TabPage10.Paint, AddressOf issPaintTab
        AddHandler Me.Paint, AddressOf issPaintTab

        ' Every box wired here must be a RichTextBox, because issEnableFontButtons casts the
        ' sender to that type; a plain TextBox would throw when it got focus.
        AddHandler Me.txtMainheading.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtMainheading.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtSubHeading.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtSubHeading.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtBoldStatement1.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtBoldStatement1.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtBoldStatement2.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtBoldStatement2.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtOpeningParagraph.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtOpeningParagraph.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtIntoHeadline.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtIntoHeadline.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtIntroParagraph.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtIntroParagraph.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtReasonCreated.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtReasonCreated.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtBenefitSummary.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtBenefitSummary.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtMainProblem.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtMainProblem.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtGuaranteeHeadline.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtGuaranteeHeadline.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtGuaranteeBody.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtGuaranteeBody.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtYouNeedNow.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtYouNeedNow.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtReasonForPrice.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtReasonForPrice.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtClosingheadline.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtClosingheadline.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtClosingStatement.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtClosingStatement.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtPS.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtPS.Leave, AddressOf issDisableFontButtons
        AddHandler Me.txtPPS.Enter, AddressOf issEnableFontButtons
        AddHandler Me.txtPPS.Leave, AddressOf issDisableFontButtons

    End Sub
    ''' <summary>
    ''' The rectangle and the gradient are sized from the form, not from the sender, so every tab
    ''' page shows the same AliceBlue-to-CornflowerBlue diagonal whatever its own size. The pen and
    ''' brush are created on each paint and disposed at the end; the Graphics belongs to the event
    ''' and is left alone.
    ''' </summary>
    Sub issPaintTab(ByVal sender As Object, ByVal e As PaintEventArgs)
        Dim g As Graphics = e.Graphics
        Dim penOutline As New Pen(CornflowerBlue, 1.0F)
        Dim myRect As New Rectangle(0, 0, Me.Width, Me.Height)
        Dim linGradBrush As New LinearGradientBrush(Me.DisplayRectangle, AliceBlue, CornflowerBlue, LinearGradientMode.ForwardDiagonal)
        g.DrawRectangle(penOutline, myRect)
        g.FillRectangle(linGradBrush, myRect)
        penOutline.Dispose()
        linGradBrush.Dispose()

    End Sub

    ''' <summary>
    ''' Besides enabling the buttons, keeps the box that gained focus in txtCurTextBox; Leave does
    ''' not clear it, so it still names the last rich text box after focus moves on.
    ''' </summary>
    Sub issEnableFontButtons(ByVal sender As Object, ByVal e As EventArgs)
        tbbFont.Enabled = True
        tbbForeColor.Enabled = True
        txtCurTextBox = CType(sender, System.Windows.Forms.RichTextBox)
    End Sub

    Sub issDisableFontButtons(ByVal sender As Object, ByVal e As EventArgs)
        ' Where the toolbar takes the focus when clicked (Mono), the buttons stay on for the box.
        If ActiveControl Is ToolBar1 Then Exit Sub
        tbbFont.Enabled = False
        tbbForeColor.Enabled = False
    End Sub
    ''' <summary>
    ''' Starts an empty page: the date box gets the weekday name (for example "Monday"), the time
    ''' box the short time, and fDirty is cleared last so these filled boxes do not count as edits.
    ''' </summary>
    Sub issCreateNewPage()
        Try
            myDs = New DataSet
            Me.txtDate.Text = Now.DayOfWeek.ToString
            Me.txtTime.Text = Now.ToShortTimeString
            issSetupDataset()
            fDirty = False
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Only Template3 disables the graphics panel; any name other than the three listed leaves
    ''' pnlGraphics as it was. The chosen file is then stored as the "Template" row, updated in
    ''' place if present and added otherwise, and kept in gsTempFile.
    ''' </summary>
    Sub issSelectTemplate(ByVal sFile As String)
        Dim dr As DataRow, drs() As DataRow
        Try
            Select Case sFile
                Case "Template1.html"
                    pnlGraphics.Enabled = True
                Case "Template2.html"
                    pnlGraphics.Enabled = True
                Case "Template3.html"
                    pnlGraphics.Enabled = False
            End Select
            drs = myDs.Tables("Fields").Select("FieldName='Template'")
            ' GetUpperBound(0) is -1 for an empty array, so ">= 0" means at least one matching row
            ' exists.
            If drs.GetUpperBound(0) >= 0 Then
                drs(0).Item("FieldData") = sFile
            Else
                dr = myDs.Tables("Fields").NewRow
                dr.Item("FieldName") = "Template"
                dr.Item("FieldData") = sFile
                myDs.Tables("Fields").Rows.Add(dr)
            End If
            gsTempFile = sFile
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' txtText is typed Object, so backcolor, text and Rtf are resolved at run time and work on any
    ''' control that has them. When no row exists, the Text of the control is cleared, whatever
    ''' field it is.
    ''' </summary>
    Sub issLoadField(ByVal txtText As Object, ByVal sFieldname As String)
        Try
            Dim dr As DataRow, drs() As DataRow
            drs = myDs.Tables("Fields").Select("FieldName='" & sFieldname & "'")
            If drs.GetUpperBound(0) >= 0 Then
                dr = drs(0)
                Select Case sFieldname
                    ' This field holds an ARGB integer written by issSaveField and becomes the
                    ' back colour. RGB(255, 255, 204) packs red into the low byte, 255 + 255*256 +
                    ' 204*65536 = 13434879, and is handed to nz together with FieldData.
                    Case "GuarenteeColorStr"
                        txtText.backcolor = Color.FromArgb( _
                        CInt(nz(dr.Item("FieldData"), _
                        RGB(255, 255, 204))))
                    Case Else
                        ' The match is on the exact upper-cased runtime type name, so a control of
                        ' any other type, including a subclass, keeps its content even when a row
                        ' exists. A rich text box is filled from FieldRTF, not FieldData.
                        Select Case txtText.GetType.Name.ToUpper
                            Case "TEXTBOX"
                                txtText.text = nz(dr.Item("FieldData"), "")
                            Case "RICHTEXTBOX"
                                txtText.Rtf = nz(dr.Item("FieldRTF"), "")
                        End Select
                End Select
            Else
                txtText.Text = ""
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Copies one control into its "Fields" row and raises fDirty for a new row or changed text.
    ''' </summary>
    Sub issSaveField(ByVal txtText As Object, ByVal sFieldName As String)
        Try
            Dim dr As DataRow, drs() As DataRow
            Dim bNewRow As Boolean = False

            drs = myDs.Tables("Fields").Select("FieldName='" & sFieldName & "'")
            ' Only non-empty text adds a row; an empty box clears a stored row.
            If txtText.text <> "" OrElse drs.GetUpperBound(0) >= 0 Then
                If drs.GetUpperBound(0) >= 0 Then
                    dr = drs(0)
                Else
                    ' A new row always counts as an edit; an existing row counts only when its
                    ' FieldData differs from the current text.
                    fDirty = True
                    dr = myDs.Tables("Fields").NewRow
                    bNewRow = True
                    dr.Item("FieldName") = sFieldName
                End If
                Select Case sFieldName
                    ' The colour is stored as ToArgb without comparing it to the old value, so a
                    ' colour change on an existing row does not set fDirty.
                    Case "GuarenteeColorStr"
                        dr.Item("FieldData") = txtText.backcolor.toargb
                    Case Else
                        If nz(dr.Item("FieldData"), "") <> txtText.Text Then
                            fDirty = True
                        End If
                        dr.Item("FieldData") = txtText.Text
                        ' A plain text box stores the same text in all three columns; a rich text
                        ' box stores its Rtf and the output of rtf2html3, so loading can restore
                        ' formatting.
                        Select Case txtText.GetType.Name.ToUpper
                            Case "TEXTBOX"
                                dr.Item("FieldRTF") = txtText.text
                                dr.Item("FieldHTML") = txtText.text
                            Case "RICHTEXTBOX"
                                dr.Item("FieldRTF") = txtText.Rtf
                                dr.Item("FieldHTML") = rtf2html3(txtText.Rtf, "")
                        End Select
                End Select
                ' The new row joins the table only after it is filled, so an exception while
                ' filling it leaves no half-written row behind.
                If bNewRow Then
                    myDs.Tables("Fields").Rows.Add(dr)
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' ReadSchema restores the tables and columns written with WriteSchema by issSaveFile, so
    ''' issSetupDataset is not needed here. myDs is replaced before reading, so if reading fails the
    ''' form keeps its old control contents while myDs holds the new DataSet. On success the editor
    ''' jumps to the second tab.
    ''' </summary>
    Sub issLoadFile(ByVal sFileName As String)
        Try
            myDs = New DataSet
            myDs.ReadXml(sFileName, XmlReadMode.ReadSchema)
            issLoadFromDataSet()
            TabControl1.SelectedTab = TabControl1.TabPages(1)
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Returns True when the caller may go on (nothing to save, saved, or the user chose No) and
    ''' False when the user cancels the prompt or the file dialog. If an exception occurs, no Return
    ''' is reached and the function yields False.
    ''' </summary>
    Function issSaveFile() As Boolean
        Dim r As DialogResult
        Dim sNewFileName As String
        Try
            issSaveToDataset()
            If fDirty Then
                Select Case MessageBox.Show("Do you wish to save the changes?", "Save", MessageBoxButtons.YesNoCancel)
                    Case DialogResult.Yes
                        ' The first save asks for a path and remembers it in gsOpenFileName; later
                        ' saves overwrite that file without asking.
                        If gsOpenFileName = "" Then
                            SaveFileDialog1.Filter = "Sales Files|*.xml"
                            r = SaveFileDialog1.ShowDialog
                            If r = DialogResult.Cancel Then
                                Return False
                            End If
                            sNewFileName = SaveFileDialog1.FileName
                            myDs.WriteXml(sNewFileName, XmlWriteMode.WriteSchema)
                            gsOpenFileName = sNewFileName
                            fDirty = False
                            Return True
                        Else
                            myDs.WriteXml(gsOpenFileName, XmlWriteMode.WriteSchema)
                            fDirty = False
                            Return True
                        End If
                    Case DialogResult.No
                        Return True
                    Case DialogResult.Cancel
                        Return False
                End Select
            Else
                Return True
            End If
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Keys must match issSaveToDataset character for character, including "GUARENTEE" and the
    ''' space in "HEADLINE_WHY_YOU _NEED_TO_BUY_NOW", because files already saved use them.
    ''' issLoadField catches its own errors, so one bad field does not stop the rest.
    ''' </summary>
    Sub issLoadFromDataSet()
        Try
            issLoadField(txtTime, "Time")
            issLoadField(txtDate, "Day")
            issLoadField(txtMetaDescription, "Meta-Description")
            issLoadField(txtMetaKeywords, "Meta-Keywords")
            issLoadField(txtPageTitle, "PageTitle")
            issLoadField(txtHeaderGraphics, "HeaderImage")
            issLoadField(txtECover, "ECover")
            issLoadField(txtFooterGraphics, "FooterImage")
            issLoadField(txtBackGraphics, "BackgroundImage")
            issLoadField(txtBorderColor, "BorderColor")
            issLoadField(txtFullName, "YourFullName")
            issLoadField(txtPayPalButtonCode, "PAYPAL-BUTTON-CODE")
            issLoadField(txtOpeningParagraph, "AttentionGettingOpeningParagraph")
            issLoadField(txtIntoHeadline, "ProductNameIntroductionHeadLine")
            issLoadField(txtIntroParagraph, "ProductIntroductionParagraph")
            issLoadField(txtMainheading, "MainHeadline")
            issLoadField(txtSubHeading, "SubHeadline")
            issLoadField(txtBoldStatement1, "Bold-Product-Statement-1")
            issLoadField(txtBoldStatement2, "Bold-Product-Statement-2")
            issLoadField(txtGuaranteeHeadline, "MONEYBACKGUARENTEE")
            issLoadField(txtGuaranteeBody, "MONEYBACKGUARENTEE-BODY")
            ' txtGuaranteeColor is loaded twice: first its text, then its back colour. If the file
            ' has no "GuarenteeColorStr" row, the second call clears the text set by the first.
            issLoadField(txtGuaranteeColor, "GuarenteeColor")
            issLoadField(txtGuaranteeColor, "GuarenteeColorStr")
            issLoadField(txtFreeGift, "WHYOPTIN")
            issLoadField(txtOptInForm, "OPTINFORM")
            issLoadField(txtYouNeedNow, "HEADLINE_WHY_YOU _NEED_TO_BUY_NOW")
            issLoadField(txtReasonForPrice, "REASON_FOR_YOUR_PRICE")
            issLoadField(txtProductPrice, "ProductPrice")
            issLoadField(txtProductname, "ProductName")
            issLoadField(txtPS, "PS")
            issLoadField(txtPPS, "PPS")
            issLoadField(txtClosingheadline, "YOUR-CLOSING-STATEMENT-HEADLINE")
            issLoadField(txtClosingStatement, "YOUR-CLOSING-STATEMENT")
            issLoadField(txtMainProblem, "MAIN-PROBLEM-YOUR-PRODUCT-SOLVES")
            issLoadField(txtWhatYouGet, "WHAT-YOUR-CUSTOMER-GETS-FOR-BUYING")
            issLoadField(txtReasonCreated, "REASON-YOU-CREATED-THIS-PRODUCT")
            issLoadField(txtBenefitSummary, "SUMMARY-OF-BENEFITS-TELL-THEM-WHY-THEY-NEED-IT")
            ' The three lists are rebuilt after the plain fields, from the Features, Bonuses and
            ' Testimonials tables.
            issBuildFeaturesList()
            issBuildBonusesList()
            issBuildTestimonialsList()
        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Writes every control back to myDs. Day, Time and the guarantee colour are saved before the
    ''' earlier fDirty value is restored, so changes to them alone do not prompt. For example, a
    ''' fresh page gets a "Day" row on its first save, which sets fDirty, but the flag goes back to
    ''' False if nothing else changed.
    ''' </summary>
    Sub issSaveToDataset()
        Try
            Dim bDirty As Boolean
            bDirty = fDirty
            issSaveField(txtDate, "Day")
            issSaveField(txtTime, "Time")
            issSaveField(txtGuaranteeColor, "GuarenteeColor")
            issSaveField(txtGuaranteeColor, "GuarenteeColorStr")
            If bDirty = False Then
                fDirty = False
            End If
            ' Fields from here on can set fDirty and trigger the save prompt. issSaveField catches
            ' its own errors, so one failing field does not stop the later ones being saved.
            issSaveField(txtMetaDescription, "Meta-Description")
            issSaveField(txtMetaKeywords, "Meta-Keywords")
            issSaveField(txtPageTitle, "PageTitle")
            issSaveField(txtHeaderGraphics, "HeaderImage")
            issSaveField(txtECover, "ECover")
            issSaveField(txtFooterGraphics, "FooterImage")
            issSaveField(txtBackGraphics, "BackgroundImage")
            issSaveField(txtBorderColor, "BorderColor")
            issSaveField(txtFullName, "YourFullName")
            issSaveField(txtFirstName, "YourFirstName")
            issSaveField(txtPayPalButtonCode, "PAYPAL-BUTTON-CODE")
            issSaveField(txtOpeningParagraph, "AttentionGettingOpeningParagraph")
            issSaveField(txtIntoHeadline, "ProductNameIntroductionHeadLine")
            issSaveField(txtIntroParagraph, "ProductIntroductionParagraph")
            issSaveField(txtMainheading, "MainHeadline")
            issSaveField(txtSubHeading, "SubHeadline")
            issSaveField(txtBoldStatement1, "Bold-Product-Statement-1")
            issSaveField(txtBoldStatement2, "Bold-Product-Statement-2")
            issSaveField(txtGuaranteeHeadline, "MONEYBACKGUARENTEE")
            issSaveField(txtGuaranteeBody, "MONEYBACKGUARENTEE-BODY")
            issSaveField(txtFreeGift, "WHYOPTIN")
            issSaveField(txtOptInForm, "OPTINFORM")
            issSaveField(txtYouNeedNow, "HEADLINE_WHY_YOU _NEED_TO_BUY_NOW")
            issSaveField(txtReasonForPrice, "REASON_FOR_YOUR_PRICE")
            issSaveField(txtProductPrice, "ProductPrice")
            issSaveField(txtProductname, "ProductName")
            issSaveField(txtPS, "PS")
            issSaveField(txtPPS, "PPS")
            issSaveField(txtClosingheadline, "YOUR-CLOSING-STATEMENT-HEADLINE")
            issSaveField(txtClosingStatement, "YOUR-CLOSING-STATEMENT")
            issSaveField(txtMainProblem, "MAIN-PROBLEM-YOUR-PRODUCT-SOLVES")
            issSaveField(txtWhatYouGet, "WHAT-YOUR-CUSTOMER-GETS-FOR-BUYING")
            issSaveField(txtReasonCreated, "REASON-YOU-CREATED-THIS-PRODUCT")
            issSaveField(txtBenefitSummary, "SUMMARY-OF-BENEFITS-TELL-THEM-WHY-THEY-NEED-IT")

        Catch ex As Exception
            MessageBox.Show(ex.ToString)
        End Try
    End Sub
End Class
