' Keeps person profiles as plain-text .dat files in C:\profiles, one field per line, and moves
' them between those files and the controls of Form1, with watermark settings read from Form2.
' FilesView lists the files, and Showall reads each one to fill ListRes, ListBox1 and ListFind,
' which stay parallel to ListFiles by index. Search filters ListBox1 into ListRes and ListFind,
' and DataRead loads the chosen record into the form. ZapisData writes the form back: it calls
' GetVreme, calls setName for a new record, and calls ImageRW so that a watermarked photo is saved
' over its source. The module-level fields hold the shared state: NameopenedF and NameFiles track
' which file the form holds, and LoadPic and UpdateCurrent track the photo.
Imports System.IO

Module Module1


    Public savedata As String


    Public getname As String
    Public sex As String = 0


    Public NameFiles As String
    Public FileToCopy As String
    Public NewCopy As String
    Public NameGenerateFile As Double

    ''' <summary>
    ''' True while the form shows a record read from disk, so saves overwrite NameFiles and keep its
    ''' creation time. DeletePerson sets it back to False.
    ''' </summary>
    Public NameopenedF As Boolean = False
    ''' <summary>
    ''' PutInPic sets this when it draws a watermark. ImageRW saves the picture over the photo file
    ''' only while it is set, and ImageSaveAsNew clears it.
    ''' </summary>
    Public UpdateCurrent As Double = 0

    Public WaterColor As Brush
    Public WaterSize As Integer
    Public WaterPosition1 As Integer
    Public WaterPosition2 As Integer

    ''' <summary>
    ''' The photo as ImageOpen last loaded it, without any watermark. PutInPic draws on a copy of
    ''' it.
    ''' </summary>
    Public LoadPic As Image
    Public ImageNameNew As String

    Public SearchText As String

    Public symbolchr, simvol, CreateDate, UpdDate, CountImage As String

    Public Function FilesView() As Integer

        Form1.ListFiles.Items.Clear()




        ' Errors in the listing below, such as from a missing C:\profiles folder, are skipped
        ' rather than raised.
        On Error Resume Next

        Dim dir As New IO.DirectoryInfo("C:\profiles")
        Dim files() As IO.FileInfo = dir.GetFiles("*.dat")

        Dim file As IO.FileInfo

        For Each file In files
            Form1.ListFiles.Items.Add(file)
        Next file

        ' Showall relies on ListFiles having just been refilled with no selection, so its first
        ' step selects index 0.
        Showall()
    End Function

    Public Function Search() As Integer

        Form1.txtOpenFile.Text = ""
        Form1.ListRes.Items.Clear()
        Form1.ListFind.Items.Clear()

        On Error Resume Next

        Dim strToSearch As String

        ' ListBox1 holds every record's display name in ListFiles order, so index i also selects
        ' the matching file in ListFiles. ListRes and ListFind get one entry per match, which
        ' keeps them parallel for DataRead.
        For i As Integer = 0 To Form1.ListBox1.Items.Count - 1
            strToSearch = Form1.ListBox1.Items(i)

            ' InStr returns a 1-based position, and any nonzero value counts as True. An empty
            ' SearchText gives 1, so every record matches.
            If InStr(strToSearch.ToLower, SearchText.ToLower) Then
                Form1.ListFiles.SelectedIndex = i
                Form1.ListFind.Items.Add(Form1.ListFiles.Text)
                Form1.ListRes.Items.Add(strToSearch)
                Form1.txtSearch.ForeColor = Color.Black
                Form1.txtSearch.BackColor = Color.White
            Else
                ' The box turns white on tomato only while nothing has matched yet, and a later
                ' match sets it back to black on white. Example: searching "b" over "a" then "b"
                ' reddens the box at "a" and restores it at "b".
                If Form1.ListRes.Items.Count = 0 Then
                    Form1.txtSearch.ForeColor = Color.White
                    Form1.txtSearch.BackColor = Color.Tomato
                End If
            End If
            Form1.ToolStripStatusLabel2.Text = "Намерени : " & Form1.ListFind.Items.Count
        Next i


    End Function

    Public Function OpenData() As Integer

        ' Reads the file named by the current ListFiles selection into txtOpenFile, which Showall
        ' and MovePics then read line by line.
        If File.Exists(IO.Path.Combine("C:\profiles", Form1.ListFiles.Text)) = True Then

            Dim Reader As StreamReader = New StreamReader(IO.Path.Combine("C:\profiles", Form1.ListFiles.Text))


            Form1.txtOpenFile.Text = Reader.ReadToEnd()
            Reader.Close()
            Form1.txtOpenFile.Select(0, 0)

        End If
    End Function

    Public Function DataRead() As Integer

        ' ListRes and ListFind are filled in step, so the clicked result's index picks its file
        ' name in ListFind.
        Form1.ListFind.SelectedIndex = Form1.ListRes.SelectedIndex

        If File.Exists(IO.Path.Combine("C:\profiles", Form1.ListFind.Text)) = True Then

            Dim Reader As StreamReader = New StreamReader(IO.Path.Combine("C:\profiles", Form1.ListFind.Text))
            Form1.txtDataSet.Text = Reader.ReadToEnd()
            Reader.Close()
            Form1.txtDataSet.Select(0, 0)

        End If

        ' Marks the form as holding an existing file and keeps its name, so ZapisData overwrites it
        ' instead of creating a new one, even after a search or refresh has cleared the selection.
        NameopenedF = True
        NameFiles = Form1.ListFind.Text


        ' Lines map to controls in the order ZapisData writes them: 0–2 names, 3 sex, 4–6 date
        ' indexes, 7–10 contact and work, 11–12 sibling indexes, 13 photo path, and 14–15 the
        ' created and updated times. Because errors are resumed, a short or malformed file leaves
        ' the remaining controls as they were.
        On Error Resume Next

        Form1.Name1.Text = Form1.txtDataSet.Lines(0)
        Form1.Name2.Text = Form1.txtDataSet.Lines(1)
        Form1.Name3.Text = Form1.txtDataSet.Lines(2)
        sex = Form1.txtDataSet.Lines(3)
        Form1.dateDay.SelectedIndex = Form1.txtDataSet.Lines(4)
        Form1.dateMonth.SelectedIndex = Form1.txtDataSet.Lines(5)
        Form1.dateYear.SelectedIndex = Form1.txtDataSet.Lines(6)
        Form1.Addres.Text = Form1.txtDataSet.Lines(7)
        Form1.PhoneN.Text = Form1.txtDataSet.Lines(8)
        Form1.email.Text = Form1.txtDataSet.Lines(9)
        Form1.workplace.Text = Form1.txtDataSet.Lines(10)
        Form1.Brother1.SelectedIndex = Form1.txtDataSet.Lines(11)
        Form1.Sister1.SelectedIndex = Form1.txtDataSet.Lines(12)
        Form1.PicSet.Text = Form1.txtDataSet.Lines(13)

        Form1.ToolStripStatusLabel5.Text = Form1.txtDataSet.Lines(14)
        Form1.ToolStripStatusLabel7.Text = Form1.txtDataSet.Lines(15)


        ' "0" unchecks both buttons. Any other code is compared as a number and checks only the
        ' matching button, so "1" leaves SexMan checked and SexWomen unchecked.
        If sex = "0" Then
            Form1.SexMan.Checked = False
            Form1.SexWomen.Checked = False
        Else
            If sex = 1 Then
                Form1.SexMan.Checked = True
            Else

                Form1.SexMan.Checked = False
            End If
            If sex = 2 Then
                Form1.SexWomen.Checked = True
            Else
                Form1.SexWomen.Checked = False
            End If
        End If

        ImageOpen()
    End Function

    Public Function ZapisData() As Integer

        ' This runs first because it reads NameopenedF and, for an opened record, the creation
        ' time shown in ToolStripStatusLabel5.
        GetVreme()

        ' A new record gets a fresh eight-character name; an opened one is rewritten under its own
        ' file name, kept in NameFiles by DataRead or by the save that made it.
        If NameopenedF = False Then
            setName()
            NameFiles = symbolchr & ".dat"

        End If

        ' Builds the 16 lines that DataRead reads back by position, so this order must match its
        ' indexes. The last line has no newline of its own, but WriteLine adds one.
        savedata = Form1.Name1.Text & vbNewLine
        savedata += Form1.Name2.Text & vbNewLine
        savedata += Form1.Name3.Text & vbNewLine
        savedata += sex & vbNewLine

        savedata += Form1.dateDay.SelectedIndex & vbNewLine
        savedata += Form1.dateMonth.SelectedIndex & vbNewLine
        savedata += Form1.dateYear.SelectedIndex & vbNewLine
        savedata += Form1.Addres.Text & vbNewLine
        savedata += Form1.PhoneN.Text & vbNewLine
        savedata += Form1.email.Text & vbNewLine
        savedata += Form1.workplace.Text & vbNewLine
        savedata += Form1.Brother1.SelectedIndex & vbNewLine
        savedata += Form1.Sister1.SelectedIndex & vbNewLine
        savedata += Form1.PicSet.Text & vbNewLine
        savedata += CreateDate & vbNewLine
        savedata += UpdDate

        ' Saves a watermarked photo over the file at PicSet before the profile itself is written.
        ImageRW()

        On Error Resume Next

        If My.Computer.FileSystem.DirectoryExists("C:\profiles") Then
        Else
            MkDir("C:\profiles")
        End If

        Dim Write As New System.IO.StreamWriter(IO.Path.Combine("C:\profiles", NameFiles))
        Write.WriteLine(savedata)
        Write.Close()

        ' Rebuilds all the lists so the saved record appears with its current names.
        FilesView()
    End Function

    Public Function Showall() As Integer

        Form1.ListRes.Items.Clear()
        Form1.ListFind.Items.Clear()
        Form1.ListBox1.Items.Clear()

        ' Steps the selection forward once per file. Each pass loads that file, adds its first and
        ' third lines joined by a space to ListRes and ListBox1, and adds its file name to
        ' ListFind, so the three lists follow ListFiles index for index.
        For i = 0 To Form1.ListFiles.Items.Count - 1
            Form1.ListFiles.SelectedIndex = Form1.ListFiles.SelectedIndex + 1

            OpenData()
            Form1.ListRes.Items.Add(Form1.txtOpenFile.Lines(0) & " " & Form1.txtOpenFile.Lines(2))
            Form1.ListBox1.Items.Add(Form1.txtOpenFile.Lines(0) & " " & Form1.txtOpenFile.Lines(2))
            Form1.ListFind.Items.Add(Form1.ListFiles.Text)
        Next

        Form1.txtOpenFile.Text = ""
        Form1.ToolStripStatusLabel1.Text = "Общо: " & Form1.ListFiles.Items.Count
        Form1.ToolStripStatusLabel2.Text = "Намерени:"

    End Function

    Public Function ImageOpen() As Integer
        Form1.Label14.Visible = False
        Form1.Label15.Visible = False

        ' There are three outcomes. An empty path shows Label14 and no picture, a path to a
        ' missing file shows Label15, and an existing file is displayed and kept as LoadPic.
        If Not Form1.PicSet.Text = "" Then


            If IO.File.Exists(Form1.PicSet.Text) = True Then

                ' The image keeps its stream for as long as it lives, so the photo is read into memory
                ' and its file is left free for ImageRW to write over.
                Dim fs As New System.IO.MemoryStream(IO.File.ReadAllBytes(Form1.PicSet.Text))
                Dim bmp As Image = System.Drawing.Image.FromStream(fs)
                Form1.PictureBox1.Image = bmp
                LoadPic = bmp

            Else

                Form1.Label15.Visible = True
                Form1.PictureBox1.Image = Nothing
            End If

            Form1.Label14.Visible = False

        Else

            Form1.PictureBox1.Image = Nothing
            Form1.Label14.Visible = True

        End If

    End Function
    Public Function DeletePerson() As Integer

        On Error Resume Next

        Select Case MsgBox("Да се изтрие ли " & Form1.Name1.Text & " " & Form1.Name3.Text & " ?", MsgBoxStyle.YesNo)

            Case MsgBoxResult.Yes
                ' NameFiles is the file DataRead last opened, or the one the last save wrote.
                If IO.File.Exists(IO.Path.Combine("C:\profiles", NameFiles)) = True Then
                    My.Computer.FileSystem.DeleteFile(IO.Path.Combine("C:\profiles", NameFiles))
                End If

                Form1.ListFind.Items.Clear()
                Form1.ListRes.Items.Clear()
                Form1.ListBox1.Items.Clear()
                Form1.Name1.Text = ""
                Form1.Name2.Text = ""
                Form1.Name3.Text = ""
                Form1.SexMan.Checked = False
                Form1.SexWomen.Checked = False
                Form1.dateDay.SelectedIndex = 0
                Form1.dateMonth.SelectedIndex = 0
                Form1.dateYear.SelectedIndex = 0
                Form1.Addres.Text = ""
                Form1.email.Text = ""
                Form1.PhoneN.Text = ""
                Form1.workplace.Text = ""
                Form1.PicSet.Text = ""
                Form1.PictureBox1.Image = Nothing
                Form1.Label14.Visible = False
                Form1.Label15.Visible = False
                Form1.Brother1.SelectedIndex = 0
                Form1.Sister1.SelectedIndex = 0
                ' With the flag cleared, the next save makes a new file under a new name rather
                ' than rewriting the deleted one.
                NameopenedF = False

                ' FilesView refills ListFiles and, through Showall, the lists cleared above.
                FilesView()
                Form1.ToolStripStatusLabel1.Text = "Общо: " & Form1.ListFiles.Items.Count

            Case MsgBoxResult.No

        End Select
    End Function
    Public Function DeletePicture() As Integer

        On Error Resume Next

        Select Case MsgBox("Да се премахне ли снимка на " & Form1.Name1.Text & " " & Form1.Name3.Text & " ?" & vbNewLine & "Файла не се изтрива, само таргета !", MsgBoxStyle.YesNo)

            Case MsgBoxResult.Yes

                Form1.PicSet.Text = ""
                Form1.PictureBox1.Image = Nothing
                Form1.Label14.Visible = True

            Case MsgBoxResult.No

        End Select

    End Function

    Public Function MovePics() As Integer

        CountImage = 0
        On Error Resume Next


        Form1.ListFiles.SelectedIndex = 0


        For i As Integer = 0 To Form1.ListFiles.Items.Count - 1

            Form1.ListFiles.SelectedIndex = i
            OpenData()
            FileToCopy = Form1.txtOpenFile.Lines(13)

            Dim pname As String = IO.Path.GetFileName(FileToCopy)

            NewCopy = IO.Path.Combine("C:\profiles", "images", pname)

            If Not FileToCopy = "" Then

                If IO.File.Exists(FileToCopy) Then

                    ' Makes the images folder when it is gone and replaces an older copy.
                    My.Computer.FileSystem.CopyFile(FileToCopy, NewCopy, True)

                    CountImage = CountImage + 1

                End If

            End If
        Next i

        ' CountImage counts only photos that were found and copied. The profiles still point to
        ' their old paths.
        Form1.txtOpenFile.Text = ""

        If CountImage > 0 Then
            MsgBox(CountImage & " " & "файла са копирани в папка: C:\profiles\IMAGES !" & vbNewLine & "За да асоциирате снимка от C:\profiles\IMAGES, трябва да изберете отново таргет към файла от бутона ИЗБЕРИ СНИМКА ! ", MsgBoxStyle.Information, "ProFiles")

        Else
            MsgBox("Няма асоциирани изображения или има преименувани графични файлове !", MsgBoxStyle.Information, "ProFiles")

        End If

    End Function

    Public Function setName() As Integer

        ' Draws characters until eight are kept. On each pass, i = i - 1 cancels the loop's own
        ' step, so the loop ends only through Exit For. Each value is 125 * Rnd() plus the last
        ' digit of the seconds, giving 0 to 133, and only the codes for 0–9 and a–z are kept.
        ' Example: 100 adds "d", while 65 is skipped.
        symbolchr = ""

        For i As Integer = 0 To 8

            i = i - 1
            simvol = CInt(Int(125 * Rnd() + Val(TimeString.Chars(7))))

            If simvol >= 48 And simvol <= 57 Then
                symbolchr = symbolchr + Chr(simvol)
            End If

            If simvol >= 97 And simvol <= 122 Then  'a-z 97-122 A-Z 65-90             '
                symbolchr = symbolchr + Chr(simvol)
            End If


            If symbolchr.Length = 8 Then

                Exit For

            End If

        Next i
    End Function

    Public Function PutInPic() As Integer

        Dim bp As Bitmap
        Dim photoGR As Graphics

        ' Starting again from LoadPic drops any earlier watermark, and the picture that held it is
        ' released.
        If Not Form1.PictureBox1.Image Is LoadPic And Not Form1.PictureBox1.Image Is Nothing Then Form1.PictureBox1.Image.Dispose()
        Form1.PictureBox1.Image = LoadPic

        ' Needs LoadPic from ImageOpen. Drawing on a new Bitmap copy leaves LoadPic unmarked, so
        ' each call starts from the clean photo.
        bp = New Bitmap(Form1.PictureBox1.Image)
        photoGR = Graphics.FromImage(bp)
        Dim WaterFont As New Font("Arial", WaterSize, FontStyle.Regular)
        ' Draws Name1 and Name3 at x WaterPosition1 and y WaterPosition2, in Arial at WaterSize
        ' points.
        photoGR.DrawString(Form1.Name1.Text & " " & Form1.Name3.Text, WaterFont, WaterColor, WaterPosition1, WaterPosition2)
        WaterFont.Dispose()
        photoGR.Dispose()

        Form1.PictureBox1.Image = bp
        ' Assigning True to this Double stores -1. ImageRW's comparison with True converts it the
        ' same way, so it still matches.
        UpdateCurrent = True
    End Function

    Public Function ImageRW() As Integer
        On Error Resume Next
        If UpdateCurrent = True Then
            ' Writes the displayed, watermarked picture over the original photo file.
            Form1.PictureBox1.Image.Save(Form1.PicSet.Text)
        End If
    End Function

    Public Function ReplaceCharatersText() As Integer


        ' Strips every space from the three name fields, so each holds a single word.
        If Form1.Name1.Text.Contains(" ") Then
            Form1.Name1.Text = Form1.Name1.Text.Replace(" ", "")
        End If
        If Form1.Name2.Text.Contains(" ") Then
            Form1.Name2.Text = Form1.Name2.Text.Replace(" ", "")
        End If
        If Form1.Name3.Text.Contains(" ") Then
            Form1.Name3.Text = Form1.Name3.Text.Replace(" ", "")
        End If
    End Function

    Public Function ImageSaveAsNew() As Integer

        ImageNameNew = Form2.txtNameNew.Text
        If Not ImageNameNew = "" Then
            ' Writes the current picture as C:\profiles\<name>.jpg, while PicSet still points at
            ' the old photo.
            Form1.PictureBox1.Image.Save(IO.Path.Combine("C:\profiles", ImageNameNew & ".jpg"))
            MsgBox("Файла е записан в папка: 'C:\profiles'. Промените НЕ важат за текущата !" & vbNewLine & "За да се визуализира, трябва да бъде посочен !", MsgBoxStyle.Information, "ProFiles")

        End If

        ' Clearing the flag and reloading from PicSet drops the watermark, so the next save leaves
        ' the original photo untouched.
        UpdateCurrent = 0

        ImageOpen()

    End Function

    Public Function WaterMark() As Integer

        ' Indexes 0–5 pick black, white, red, green, blue or yellow. Any other index keeps the
        ' last brush.
        Select Case Form2.ComboBox2.SelectedIndex

            Case 0

                WaterColor = Brushes.Black

            Case 1

                WaterColor = Brushes.White

            Case 2

                WaterColor = Brushes.Red

            Case 3

                WaterColor = Brushes.Green

            Case 4

                WaterColor = Brushes.Blue

            Case 5

                WaterColor = Brushes.Yellow
        End Select

        WaterPosition1 = Convert.ToInt32(Form2.Pos1.Value)
        WaterPosition2 = Convert.ToInt32(Form2.Pos2.Value)
        WaterSize = Form2.ComboBox1.Text
        PutInPic()


    End Function
    Public Function GetVreme() As Integer

        If Not NameopenedF Then

            ' Builds "HH:mm/dd.MM.yyyy". TimeString is "HH:mm:ss" and DateString is "MM-dd-yyyy",
            ' so chars 3–4 give the day, 0–1 the month and 6–9 the year. Val on each single time
            ' digit returns that digit, so "09" stays "09".
            CreateDate = Val(TimeString.Chars(0)) & Val(TimeString.Chars(1)) & ":" & Val(TimeString.Chars(3)) & Val(TimeString.Chars(4)) & "/" & DateString(3) & DateString(4) & "." & DateString(0) & DateString(1) & "." & DateString(6) & DateString(7) & DateString(8) & DateString(9)
            UpdDate = Val(TimeString.Chars(0)) & Val(TimeString.Chars(1)) & ":" & Val(TimeString.Chars(3)) & Val(TimeString.Chars(4)) & "/" & DateString(3) & DateString(4) & "." & DateString(0) & DateString(1) & "." & DateString(6) & DateString(7) & DateString(8) & DateString(9)

        End If
        If NameopenedF Then

            UpdDate = Val(TimeString.Chars(0)) & Val(TimeString.Chars(1)) & ":" & Val(TimeString.Chars(3)) & Val(TimeString.Chars(4)) & "/" & DateString(3) & DateString(4) & "." & DateString(0) & DateString(1) & "." & DateString(6) & DateString(7) & DateString(8) & DateString(9)

            CreateDate = Form1.ToolStripStatusLabel5.Text

        End If

    End Function

End Module
