''' <summary>
''' Exercises the editor's main window, the Theme_Details dialog and the about label through the
''' shared Editor helpers, all against the one window started once for every test.
''' </summary>
Public Class EditorTests

    <Fact>
    Public Sub MainWindowOpensWithItsFiveTabsAndIcon()
        Dim tabs As String() = OnUi(Function() CType(Find(MainForm, "TabControl1"), TabControl).TabPages.Cast(Of TabPage)().Select(Function(p) p.Text).ToArray())

        Assert.Equal("Dynamic Theme Editor", OnUi(Function() MainForm.Text))
        Assert.Equal(New String() {"Prince Of Persia", "Heavy Rain", "Make.belive", "Wakeboard", "Angel Senki"}, tabs)
        Assert.NotNull(OnUi(Function() MainForm.Icon))
    End Sub

    <Fact>
    Public Sub ThemeDetailsShowsAndSavesTheThemeXmlOrAnError()
        Dim xmlpath As String = Path.Combine(Folder, "Theme Files", "Angel Senki", "Angel Senki.xml")
        Dim original As String = File.ReadAllText(xmlpath)
        Try
            SelectTab("Angel Senki")
            Click(MainForm, "Button21")
            ' Button21 opens the dialog for the selected tab, and the dialog loads Angel Senki.xml
            ' from the Theme Files folder.
            Dim details As Form = WaitForForm("Theme_Details")
            Assert.Equal("Angel Senki", OnUi(Function() Find(details, "TextBox1").Text))

            OnUi(Function()
                     Find(details, "TextBox2").Text = "Edited Author"
                     Return True
                 End Function)
            Click(details, "Button1")
            ' The save click is not awaited, so the file is polled for up to about ten seconds
            ' until the edit appears.
            Dim waited As Integer
            For waited = 0 To 100
                If File.ReadAllText(xmlpath).Contains("Edited Author") Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Dim saved As New Xml.XmlDocument
            saved.Load(xmlpath)
            Assert.Equal("Edited Author", saved.SelectSingleNode("/theme/author").InnerText)
            Assert.Equal("Angel Senki", saved.SelectSingleNode("/theme/name").InnerText)
        Finally
            ' Puts back the original XML even when an assertion fails, since later runs read the
            ' same file.
            File.WriteAllText(xmlpath, original)
        End Try

        SelectTab("Wakeboard")
        Click(MainForm, "Button22")
        ' Theme_Details' Load handler shows the failed load's message with "Error:" in front, then
        ' closes itself.
        Dim message As String = CloseMessage()
        Assert.StartsWith("Error:", message)
        Assert.Contains("Wakeboard.xml", message)
    End Sub

    <Fact>
    Public Sub AboutShowsItsMessage()
        Click(MainForm, "Label42")
        Assert.Equal("Creeated by Calrenia0", CloseMessage())
    End Sub

End Class
