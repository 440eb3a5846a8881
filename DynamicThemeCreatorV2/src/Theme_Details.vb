Public Class Theme_Details

    Dim themexml As New System.Xml.XmlDocument
    Dim themepath As String

    ''' <summary>
    ''' Shows the name, author and info of the theme on Form1's selected tab, read from
    ''' Theme Files\(tab text)\(tab text).xml in the program folder.
    ''' </summary>
    Private Sub Theme_Details_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim theme As String = Form1.TabControl1.SelectedTab.Text
        themepath = My.Application.Info.DirectoryPath & "\Theme Files\" & theme & "\" & theme & ".xml"
        Try
            Dim filea As New FileStream(themepath, FileMode.Open)
            themexml.Load(filea)
            filea.Close()
            TextBox1.Text = themexml.SelectSingleNode("/theme/name").InnerText
            TextBox2.Text = themexml.SelectSingleNode("/theme/author").InnerText
            TextBox3.Text = themexml.SelectSingleNode("/theme/info").InnerText
        Catch ex As Exception
            MsgBox("Error:" & vbNewLine & ex.Message)
            Me.Close()
        End Try
    End Sub

    ' Writes the edited details back to the theme's XML, which the next build compiles in.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            themexml.SelectSingleNode("/theme/name").InnerText = TextBox1.Text
            themexml.SelectSingleNode("/theme/author").InnerText = TextBox2.Text
            themexml.SelectSingleNode("/theme/info").InnerText = TextBox3.Text
            Dim filez As New FileStream(themepath, FileMode.Create)
            themexml.Save(filez)
            filez.Close()
            Me.Close()
        Catch ex As Exception
            MsgBox("Error:" & vbNewLine & ex.Message)
        End Try
    End Sub

End Class
