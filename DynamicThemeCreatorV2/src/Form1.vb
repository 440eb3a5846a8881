' Builds one theme package from the Angel Senki folders. Twelve DDS images are size-checked,
' copied into the program's Temp folder and run through the dds2gtf tool, and the files that
' result are spliced at fixed offsets into a copy of a base anim_1 file. Checked boxes then zero
' further fixed byte ranges, and the buffer goes through Compression.Commpress_Header and is saved
' as Anim_1.jpg. The P3tcompiler tool then builds the theme from its XML, and the .p3t is copied
' to the path in TextBox5. Temp is shared between the build and EmptyTemp, and every stage picks
' files by their position in a sorted directory listing.
Imports System.IO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When checked at build time, each of these seventeen check boxes zeroes one fixed byte range
    ''' of the assembled anim_1 buffer. TextBox5 holds the destination path for the finished
    ''' package, and ProgressBar5 tracks the build's stages.
    ''' </summary>
    Friend WithEvents CheckBox71 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox55 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox56 As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox57 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox58 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox70 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox59 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox69 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox68 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox67 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox66 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox65 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox64 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox60 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox63 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox61 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox62 As System.Windows.Forms.CheckBox
    Friend WithEvents ProgressBar5 As System.Windows.Forms.ProgressBar

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ' Temp is cleared first so that the Temp listings below hold only this run's files,
        ' because their sorted positions are what select each image.
        EmptyTemp()
        Try
            ProgressBar5.Value = 5
            Dim originalfiles(11) As String
            ' The size in the declaration above is discarded here, since the array takes the
            ' listing's length. Array.Sort then orders the paths with the default culture-aware
            ' string comparison.
            originalfiles = Directory.GetFiles(My.Application.Info.DirectoryPath & "\DDS Files\Angel Senki")
            Array.Sort(originalfiles)
            Dim i As Integer
            ' Each index must name the same image on every run: these size checks and the splice
            ' offsets below both follow the sorted listing. With fewer than 12 files an
            ' IndexOutOfRangeException aborts the build; extra files are ignored.
            If FileLen(originalfiles(0)) <> 13856 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(0))
            End If
            If FileLen(originalfiles(1)) <> 13856 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(1))
            End If
            If FileLen(originalfiles(2)) <> 13856 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(2))
            End If
            If FileLen(originalfiles(3)) <> 87536 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(3))
            End If
            If FileLen(originalfiles(4)) <> 44176 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(4))
            End If
            If FileLen(originalfiles(5)) <> 512128 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(5))
            End If
            If FileLen(originalfiles(6)) <> 327808 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(6))
            End If
            If FileLen(originalfiles(7)) <> 327808 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(7))
            End If
            If FileLen(originalfiles(8)) <> 327808 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(8))
            End If
            If FileLen(originalfiles(9)) <> 12928 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(9))
            End If
            If FileLen(originalfiles(10)) <> 75008 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(10))
            End If
            If FileLen(originalfiles(11)) <> 1398256 Then
                Throw New Exception("Invalid File Size" & vbNewLine & originalfiles(11))
            End If
            ProgressBar5.Value = 10
            For i = 0 To 11
                ' The copies keep their names, so a sorted listing of Temp comes out in the same
                ' order as the source listing.
                FileCopy(originalfiles(i), My.Application.Info.DirectoryPath & "\Temp\" & NameFromFullPath(originalfiles(i)))
            Next

            ProgressBar5.Value = 15
            originalfiles = Directory.GetFiles(My.Application.Info.DirectoryPath & "\Temp")
            Array.Sort(originalfiles)
            Dim j As Integer
            For j = 0 To 11
                ' With Wait set to True, each call blocks until the tool exits, so its output is
                ' in Temp before the next conversion and before the deletes below.
                Shell("""" & My.Application.Info.DirectoryPath & "\Tools\dds2gtf\dds2gtf.exe""" & " " & """" & originalfiles(j) & """", vbHide, True)
            Next

            ProgressBar5.Value = 20
            For i = 0 To 11
                ' originalfiles now lists Temp, so these deletes remove the twelve DDS copies, not
                ' the source images. What remains in Temp is whatever the tool wrote.
                File.Delete(originalfiles(i))
            Next

            ProgressBar5.Value = 25
            Dim tempfiles(11) As String
            ' The listing is sorted again, so tempfiles(k) picks the k-th remaining file by name.
            ' Each index below is tied to one fixed target range.
            tempfiles = Directory.GetFiles(My.Application.Info.DirectoryPath & "\Temp")
            Array.Sort(tempfiles)
            ' An upper bound of 3369567 makes a 3369568-byte buffer, filled in full from the base
            ' anim_1. A shorter base file makes ReadByte throw EndOfStreamException, which the
            ' Catch reports. Disposing each BinaryReader also closes its FileStream.
            Dim datatowrite(3369567) As Byte
            Dim filea As New FileStream(My.Application.Info.DirectoryPath & "\Original Anim_1\Angel Senki\anim_1", FileMode.Open)
            Using reada As New BinaryReader(filea)
                For i = 0 To 3369567
                    datatowrite(i) = reada.ReadByte()
                Next
            End Using

            ' Each splice reads from the start of one converted file into an inclusive range, so
            ' it takes end − start + 1 bytes, here 1466544 − 68288 + 1 = 1398257. A shorter file
            ' throws EndOfStreamException, and the tail of a longer one is ignored. The twelve
            ' ranges don't overlap, and bytes 3369553 to 3369567, after the last range, keep the
            ' base file's values.
            Dim fileb As New FileStream(tempfiles(11), FileMode.Open)
            Using readb As New BinaryReader(fileb)
                For i = 68288 To 1466544
                    datatowrite(i) = readb.ReadByte()
                Next
            End Using

            Dim filee As New FileStream(tempfiles(5), FileMode.Open)
            Using reade As New BinaryReader(filee)
                For i = 2468160 To 3082672
                    datatowrite(i) = reade.ReadByte()
                Next
            End Using

            ProgressBar5.Value = 30

            Dim filef As New FileStream(tempfiles(6), FileMode.Open)
            Using readf As New BinaryReader(filef)
                For i = 2135520 To 2463312
                    datatowrite(i) = readf.ReadByte()
                Next
            End Using

            Dim fileg As New FileStream(tempfiles(7), FileMode.Open)
            Using readg As New BinaryReader(fileg)
                ' Files 6, 7 and 8 each fill 327793 bytes (2130848 − 1803056 + 1 here), and their
                ' offsets fall as the index rises.
                For i = 1803056 To 2130848
                    datatowrite(i) = readg.ReadByte()
                Next
            End Using

            Dim fileh As New FileStream(tempfiles(8), FileMode.Open)
            Using readh As New BinaryReader(fileh)
                For i = 1470768 To 1798560
                    datatowrite(i) = readh.ReadByte()
                Next
            End Using

            Dim filei As New FileStream(tempfiles(4), FileMode.Open)
            Using readi As New BinaryReader(filei)
                For i = 23488 To 67760
                    datatowrite(i) = readi.ReadByte()
                Next
            End Using


            Dim filej As New FileStream(tempfiles(10), FileMode.Open)
            Using readj As New BinaryReader(filej)
                For i = 3281120 To 3356112
                    datatowrite(i) = readj.ReadByte()
                Next
            End Using


            Dim filek As New FileStream(tempfiles(9), FileMode.Open)
            Using readk As New BinaryReader(filek)
                For i = 3356640 To 3369552
                    datatowrite(i) = readk.ReadByte()
                Next
            End Using

            Dim filel As New FileStream(tempfiles(0), FileMode.Open)
            Using readl As New BinaryReader(filel)
                For i = 3259616 To 3280592
                    datatowrite(i) = readl.ReadByte()
                Next
            End Using

            Dim filem As New FileStream(tempfiles(1), FileMode.Open)
            Using readm As New BinaryReader(filem)
                ' Files 0, 1 and 2 each fill 20977 bytes, for example 3233264 − 3212288 + 1.
                For i = 3212288 To 3233264
                    datatowrite(i) = readm.ReadByte()
                Next
            End Using

            Dim filen As New FileStream(tempfiles(2), FileMode.Open)
            Using readn As New BinaryReader(filen)
                For i = 3087952 To 3108928
                    datatowrite(i) = readn.ReadByte()
                Next
            End Using

            Dim fileo As New FileStream(tempfiles(3), FileMode.Open)
            Using reado As New BinaryReader(fileo)
                For i = 3114208 To 3201744
                    datatowrite(i) = reado.ReadByte()
                Next
            End Using


            ProgressBar5.Value = 40

            ' Every zeroed range lies in a gap between spliced ranges, so only base-file bytes are
            ' cleared, and doing this after the splices overwrites none of them. For example,
            ' 3238832 to 3242432 zeroes 3601 bytes between the splice ending at 3233264 and the
            ' one starting at 3259616.
            If CheckBox70.Checked = True Then
                For i = 3238832 To 3242432
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox69.Checked = True Then
                For i = 3082960 To 3086560
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox68.Checked = True Then
                For i = 3244112 To 3247696
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox67.Checked = True Then
                For i = 3249360 To 3252960
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox66.Checked = True Then
                For i = 3254624 To 3258224
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox65.Checked = True Then
                For i = 3109216 To 3112816
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox64.Checked = True Then
                For i = 3202032 To 3205632
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox59.Checked = True Then
                For i = 3233552 To 3237152
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox63.Checked = True Then
                For i = 3207296 To 3210896
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox58.Checked = True Then
                ' The short ranges follow the same inclusive rule: 23232 to 23312 is 81 bytes,
                ' just before the splice that starts at 23488.
                For i = 23232 To 23312
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox57.Checked = True Then
                For i = 3356384 To 3356464
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox56.Checked = True Then
                For i = 2463584 To 2463696
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox62.Checked = True Then
                For i = 2131120 To 2131232
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox55.Checked = True Then
                For i = 1798832 To 1798944
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox61.Checked = True Then
                For i = 1466816 To 1466928
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox71.Checked = True Then
                For i = 3280864 To 3280944
                    datatowrite(i) = 0
                Next
            End If

            If CheckBox60.Checked = True Then
                ' This range, 68048 to 68112, is 65 bytes and ends just before the largest splice
                ' at 68288.
                For i = 68048 To 68112
                    datatowrite(i) = 0
                Next
            End If

            ProgressBar5.Value = 50

            ' The call receives the finished buffer. The file written below holds whatever the
            ' array contains once this call returns.
            Compression.Commpress_Header(datatowrite)

            ProgressBar5.Value = 70

            ' FileMode.Create replaces any earlier Anim_1.jpg, and the loop writes exactly the
            ' buffer's 3369568 bytes, one at a time.
            Dim filez As New FileStream(My.Application.Info.DirectoryPath & "\Theme Files\Angel Senki\Anim_1.jpg", FileMode.Create)
            Dim writez As New BinaryWriter(filez)
            For i = 0 To datatowrite.Length - 1
                writez.Write(datatowrite(i))
            Next
            writez.Close()

            ProgressBar5.Value = 80

            ' The compiler runs on the XML in the same theme folder, and the call waits for it to
            ' exit. The copy below then reads Angel Senki.p3t from that folder.
            Shell("""" & My.Application.Info.DirectoryPath & "\Tools\P3tcompiler\P3tcompiler.exe"" """ & My.Application.Info.DirectoryPath & "\Theme Files\Angel Senki\Angel Senki.xml""", vbNormalFocus, True)

            ProgressBar5.Value = 90

            ' TextBox5 is filled by Button19's save dialog. If no path has been set, the copy
            ' throws and the Catch shows the error.
            FileCopy(My.Application.Info.DirectoryPath & "\Theme Files\Angel Senki\Angel Senki.p3t", TextBox5.Text)
            ProgressBar5.Value = 95
            ' Temp is cleared here only on success. After a failure its files stay until the next
            ' build's first EmptyTemp.
            EmptyTemp()
            ProgressBar5.Value = 100
            MsgBox("Sucsess")

        Catch ex As Exception
            MsgBox("Error:" & vbNewLine & ex.Message)
        End Try


    End Sub

    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        ' Each of the five buttons shows the same Theme_Details form through its default instance.
        Theme_Details.Show()
    End Sub

    Private Sub Button25_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button25.Click
        Theme_Details.Show()
    End Sub

    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        Theme_Details.Show()
    End Sub

    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Theme_Details.Show()
    End Sub

    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Theme_Details.Show()
    End Sub

    Private Sub Label42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label42.Click
        MsgBox("Creeated by Calrenia0")
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        If SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen path is used only as the destination of the final .p3t copy in the build.
            TextBox5.Text = SaveFileDialog1.FileName
        End If
    End Sub

    ' Deletes every file left in the program folder's Temp.
    Private Sub EmptyTemp()
        Dim tempfile As String
        ' GetFiles lists only top-level files, so any subfolders and their contents stay in Temp.
        For Each tempfile In Directory.GetFiles(My.Application.Info.DirectoryPath & "\Temp")
            File.Delete(tempfile)
        Next
    End Sub

    ' The file name after the last separator; Mono lists paths with both "\" and "/".
    Private Function NameFromFullPath(ByVal fullpath As String) As String
        ' LastIndexOfAny returns −1 when neither separator occurs, so the +1 returns a bare name
        ' whole: "a.dds" gives "a.dds", and "C:\x\a.dds" also gives "a.dds".
        Return fullpath.Substring(fullpath.LastIndexOfAny(New Char() {"\"c, "/"c}) + 1)
    End Function

End Class
