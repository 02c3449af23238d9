''' <summary>
''' Checks that the form starts with the title, header address and bonus lead-ins set in Config.ini,
''' and with its defaults when there is none. Also checks the INI read, write and delete functions
''' on a temporary file. Config.ini sits in the startup folder and is deleted after use because the
''' default test expects it absent.
''' </summary>
Public Class StartTests
    ' The path as the program writes it, with a backslash before the file name.
    Private ReadOnly ini As String = Application.StartupPath & "\Config.ini"

    ''' <summary>
    ''' Saves one bonus so that issBuildBonus has a row and returns the HTML holding both lead-in
    ''' texts.
    ''' </summary>
    Private Function BonusLeadIn(ByVal f As SalesPager.frmSalesB) As String
        f.txtBonus.Text = "Guide"
        f.txtBonusValue.Text = "$10"
        f.txtBonusDescription.Text = "A guide"
        Press(f.btnSaveBonus)
        Return f.issBuildBonus()
    End Function

    <Fact>
    Public Sub StartsWithTheTitleHeaderAndBonusTextsOfConfigIni()
        ' The values are written before the form starts, because the form reads them while it
        ' loads.
        SalesPager.issINIWrite(ini, "HeaderInfo", "appname", "My Pager")
        SalesPager.issINIWrite(ini, "HeaderInfo", "header", "http://localhost/header.html")
        SalesPager.issINIWrite(ini, "HeaderInfo", "Bonus1", "Act now!")
        SalesPager.issINIWrite(ini, "HeaderInfo", "Bonus2", "You also get:")
        ' The form stays Nothing if Started throws, so that Finally disposes only a form that
        ' exists.
        Dim f As SalesPager.frmSalesB = Nothing
        Try
            f = Started()
            Assert.Equal("My Pager", f.Text)
            ' Navigate2 on wbMainGraphic puts the address it was given into its Text.
            Assert.Equal("http://localhost/header.html", f.wbMainGraphic.Text)
            Dim html = BonusLeadIn(f)
            ' The form follows the Bonus1 text directly with "YES today!".
            Assert.Contains(">Act now!YES today!</strong>", html)
            Assert.Contains("<strong>You also get:</strong>", html)
        Finally
            IO.File.Delete(IO.Path.Combine(Application.StartupPath, "Config.ini"))
            If f IsNot Nothing Then Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub StartsWithTheDefaultsWithoutConfigIni()
        Dim f = Started()
        Try
            Assert.Equal("Sales Pager", f.Text)
            Assert.Equal("", f.wbMainGraphic.Text)
            Dim html = BonusLeadIn(f)
            ' The default lead-in already ends in "YES today!" and the same suffix follows it, so
            ' the phrase appears twice in a row.
            Assert.Contains("sweeten the pot and give you every possible reason to say YES today!YES today!", html)
            Assert.Contains("you'll also receive the following:</strong>", html)
            ' The thumbnails of the three templates are shown.
            Assert.NotNull(f.PictureBox1.Image)
            Assert.NotNull(f.PictureBox3.Image)
        Finally
            Finish(f)
        End Try
    End Sub

    <Fact>
    Public Sub IniValuesRoundTripThroughTheStandIn()
        Dim file = IO.Path.Combine(IO.Path.GetTempPath(), "SalesPagerTest.ini")
        IO.File.Delete(file)
        Try
            ' A file that does not exist yet returns the given default.
            Assert.Equal("none", SalesPager.issINIRead(file, "Main", "key", "none"))
            SalesPager.issINIWrite(file, "Main", "first", "one")
            SalesPager.issINIWrite(file, "Main", "second", "two")
            SalesPager.issINIWrite(file, "Other", "first", "élan")
            ' Section and key match regardless of case: the value and key spelling are replaced,
            ' the [Main] header is kept, and lines end in a line feed alone.
            SalesPager.issINIWrite(file, "MAIN", "FIRST", "uno")
            Assert.Equal("uno", SalesPager.issINIRead(file, "main", "First"))
            Assert.Equal("two", SalesPager.issINIRead(file, "Main", "second"))
            Assert.Equal("élan", SalesPager.issINIRead(file, "Other", "first"))
            Assert.Equal("[Main]" & vbLf & "FIRST=uno" & vbLf & "second=two" & vbLf & "[Other]" & vbLf & "first=élan" & vbLf,
                         IO.File.ReadAllText(file))

            SalesPager.issINIDelete(file, "Main", "first")
            Assert.Equal("gone", SalesPager.issINIRead(file, "Main", "first", "gone"))
            Assert.Equal("two", SalesPager.issINIRead(file, "Main", "second"))
            ' Deleting with no key removes the whole section; a read with no default then gives an
            ' empty string.
            SalesPager.issINIDelete(file, "Main")
            Assert.Equal("", SalesPager.issINIRead(file, "Main", "second"))
            Assert.Equal("élan", SalesPager.issINIRead(file, "Other", "first"))

            ' A value is cut to the 1023 characters that the read buffer holds.
            SalesPager.issINIWrite(file, "Other", "long", New String("x"c, 1500))
            Assert.Equal(New String("x"c, 1023), SalesPager.issINIRead(file, "Other", "long"))
        Finally
            IO.File.Delete(file)
        End Try
    End Sub
End Class
