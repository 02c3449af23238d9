<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts frmSalesB as the program does and answers the modal boxes and dialogs it opens, which
''' would otherwise wait for a person.
''' </summary>
Module FormDriver
    ''' <summary>
    ''' The form constructed, shown and so loaded, as at start.
    ''' </summary>
    Function Started() As SalesPager.frmSalesB
        Dim f As New SalesPager.frmSalesB
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    ''' <summary>
    ''' Runs the action while every modal window it opens is answered by clicking the first of
    ''' the buttons named that it has, after its text box is given typed, if that is not Nothing.
    ''' Returns the titles of the windows answered.
    ''' </summary>
    Function Answering(ByVal buttons() As String, ByVal action As Action, Optional ByVal typed As String = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               For Each w As Form In Application.OpenForms.Cast(Of Form).ToList
                                   If Not w.Modal OrElse Not w.Visible Then Continue For
                                   seen.Add(w.Text)
                                   Dim controls = w.Controls.Cast(Of Control)()
                                   Dim box = controls.OfType(Of TextBox).FirstOrDefault
                                   If typed IsNot Nothing AndAlso box IsNot Nothing Then box.Text = typed
                                   For Each b In buttons
                                       Dim button = controls.OfType(Of Button).FirstOrDefault(Function(c) c.Text = b)
                                       If button IsNot Nothing Then
                                           button.PerformClick()
                                           Exit For
                                       End If
                                   Next
                               Next
                           End Sub
        t.Start()
        Try
            action()
        Finally
            t.Stop()
            t.Dispose()
        End Try
        Return seen
    End Function

    ''' <summary>
    ''' Clicks a toolbar button by its text, as a person would.
    ''' </summary>
    Sub ClickTool(ByVal f As SalesPager.frmSalesB, ByVal text As String)
        Dim button = f.ToolBar1.Buttons.Cast(Of ToolBarButton).First(Function(b) b.Text = text)
        GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic) _
            .Invoke(f.ToolBar1, New Object() {New ToolBarButtonClickEventArgs(button)})
    End Sub

    ''' <summary>
    ''' Clicks a button after bringing up its tab, since a button a person can't see can't be clicked.
    ''' </summary>
    Sub Press(ByVal button As Button)
        Dim page = button.Parent
        Do Until page Is Nothing OrElse TypeOf page Is TabPage
            page = page.Parent
        Loop
        If page IsNot Nothing Then CType(page.Parent, TabControl).SelectedTab = CType(page, TabPage)
        Application.DoEvents()
        Assert.True(button.CanSelect, button.Name & " can't be clicked")
        button.PerformClick()
    End Sub

    ''' <summary>
    ''' The page's DataSet, which the form keeps to itself.
    ''' </summary>
    Function PageData(ByVal f As SalesPager.frmSalesB) As DataSet
        Return CType(GetType(SalesPager.frmSalesB).GetField("myDs", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(f), DataSet)
    End Function

    ''' <summary>
    ''' Closes the form answering No, should it ask to save.
    ''' </summary>
    Sub Finish(ByVal f As SalesPager.frmSalesB)
        Answering({"No", "OK"}, Sub() f.Dispose())
    End Sub

    ''' <summary>
    ''' The page's rich boxes.
    ''' </summary>
    Function RichBoxes(ByVal f As SalesPager.frmSalesB) As RichTextBox()
        Return {f.txtMainheading, f.txtSubHeading, f.txtOpeningParagraph, f.txtIntoHeadline, f.txtIntroParagraph,
                f.txtBoldStatement1, f.txtBoldStatement2, f.txtGuaranteeHeadline, f.txtGuaranteeBody, f.txtFreeGift,
                f.txtYouNeedNow, f.txtReasonForPrice, f.txtPS, f.txtClosingheadline, f.txtClosingStatement,
                f.txtMainProblem, f.txtWhatYouGet, f.txtReasonCreated, f.txtBenefitSummary}
    End Function

    ''' <summary>
    ''' A page with plain and rich fields, two rows in each list and the given template; the
    ''' PPS is left empty.
    ''' </summary>
    Function FilledPage(ByVal template As Integer) As SalesPager.frmSalesB
        Dim f = Started()
        Press({f.btnTemp1, f.btnTemp2, f.btnTemp3}(template - 1))
        f.txtPageTitle.Text = "Page title"
        f.txtMetaDescription.Text = "Meta description"
        f.txtMetaKeywords.Text = "meta, keywords"
        f.txtHeaderGraphics.Text = "head.jpg"
        f.txtECover.Text = "cover.jpg"
        f.txtFooterGraphics.Text = "foot.jpg"
        f.txtBackGraphics.Text = "back.jpg"
        f.txtBorderColor.Text = "#123456"
        f.txtFullName.Text = "Ann Lee"
        f.txtProductname.Text = "Widget"
        f.txtProductPrice.Text = "$49"
        f.txtPayPalButtonCode.Text = "<form>pay</form>"
        f.txtOptInForm.Text = "<form>optin</form>"
        For Each box In RichBoxes(f)
            box.Text = box.Name & " text"
        Next
        f.txtPS.SelectAll()
        f.txtPS.SelectionColor = Color.Green
        For Each name In {"FeatureOne", "FeatureTwo"}
            f.txtFeature.Text = name
            f.txtFeatureDesc.Text = name & " described"
            Press(f.btnSaveFeature)
        Next
        For Each name In {"BonusOne", "BonusTwo"}
            f.txtBonus.Text = name
            f.txtBonusValue.Text = "$5"
            f.txtBonusDescription.Text = name & " described"
            Press(f.btnSaveBonus)
        Next
        For Each name In {"TesterOne", "TesterTwo"}
            f.txtTestimonialName.Text = name
            f.txtTestimonialURL.Text = "http://" & name & ".invalid"
            f.txtTestimonial.Text = name & " says"
            Press(f.btnSaveTest)
        Next
        Return f
    End Function
End Module
