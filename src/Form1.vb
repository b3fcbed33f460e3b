' Event handlers for the main profile form that pass each user action to shared routines such as
' Search, DataRead, FilesView, ZapisData and the picture helpers, and keep the lists, combo boxes
' and status bar in step with them. Two working modes, SaveStatus and SearchStatus, turn the
' editing buttons on and off. Shared state carried between handlers includes SearchText, sex,
' NameopenedF and NameFiles. A save only marks its record as opened after ZapisData has run, so
' that row can be selected again afterwards.
Imports System.IO

Public Class Form1
    ''' <summary>
    ''' Searching with an empty box does nothing. Otherwise the text goes into the shared SearchText
    ''' before Search runs, and the Open button is enabled afterwards.
    ''' </summary>
    Private Sub FindData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FindData.Click
        If txtSearch.Text <> "" Then
            SearchText = txtSearch.Text : Search() : btnOpen.Enabled = True
        End If
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        ' ListRes.Text is empty while no result is selected, so DataRead only runs for a chosen
        ' entry.
        If ListRes.Text <> "" Then
            DataRead()
        End If
    End Sub

    Private Sub btnShowAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowAll.Click
        ' All three lists and both text boxes are cleared before FilesView refills the file list,
        ' so no results from an earlier search remain.
        ListRes.Items.Clear() : ListFind.Items.Clear() : ListBox1.Items.Clear()
        txtOpenFile.Text = "" : txtSearch.Text = "" : FilesView() : btnOpen.Enabled = True : ToolStripStatusLabel2.Text = "Намерени : "
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Randomize()
        '- попълване на комбобоксове
        FilesView()
        ' Index 0 ("Не", "No") is the default for both sibling combos, and 1 to 5 are counts.
        Brother1.Items.Add("Не") : Brother1.Items.Add("1") : Brother1.Items.Add("2") : Brother1.Items.Add("3") : Brother1.Items.Add("4") : Brother1.Items.Add("5")
        Sister1.Items.Add("Не") : Sister1.Items.Add("1") : Sister1.Items.Add("2") : Sister1.Items.Add("3") : Sister1.Items.Add("4") : Sister1.Items.Add("5")
        Brother1.SelectedIndex = 0 : Sister1.SelectedIndex = 0

        ' Each date combo starts with a "--" placeholder at index 0. A value's index is therefore
        ' its number for day and month, and year - 1979 for the year (1980 is index 1, 2000 is
        ' index 21).
        dateDay.Items.Add("--")
        For i = 1 To 31
            dateDay.Items.Add(i)
        Next
        dateMonth.Items.Add("--")
        For i = 1 To 12
            dateMonth.Items.Add(i)
        Next
        dateYear.Items.Add("--")
        For i = 1980 To 2000
            dateYear.Items.Add(i)
        Next

        dateDay.SelectedIndex = 0 : dateMonth.SelectedIndex = 0 : dateYear.SelectedIndex = 0

        ' If SearchStatus was unchecked, this raises its CheckedChanged, so the form opens in
        ' search mode with the editing buttons off.
        SearchStatus.Checked = True
        Label15.Visible = False : Label14.Visible = False
        ' Chr(10) & Chr(13) splits each label's message over two lines.
        Label14.Text = "Няма избрана снимка" & Chr(10) & Chr(13) & "за визуализация"
        Label15.Text = "Посочения файл за снимка" & Chr(10) & Chr(13) & "не е намерен"
        ' The total is read after FilesView has filled ListFiles above.
        ToolStripStatusLabel1.Text = "Общо: " & ListFiles.Items.Count
        ToolStripStatusLabel2.Text = "Намерени: "
        ' Creates C:\profiles\images when it is missing. The empty Then branch leaves an existing
        ' folder alone.
        If My.Computer.FileSystem.DirectoryExists(IO.Path.Combine("C:\profiles", "images")) = True Then Else MkDir(IO.Path.Combine("C:\profiles", "images"))
    End Sub

    Private Sub SaveStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveStatus.CheckedChanged
        btnSaveData.Enabled = True
        ' Turns on the same editing controls that SearchStatus_CheckedChanged turns off.
        btnEraseData.Enabled = True : RemovePic.Enabled = True : AddPic.Enabled = True : btnSaveData.Enabled = True : WaterMark.Enabled = True
    End Sub

    Private Sub SearchStatus_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SearchStatus.CheckedChanged
        btnEraseData.Enabled = False : RemovePic.Enabled = False : AddPic.Enabled = False : btnSaveData.Enabled = False : WaterMark.Enabled = False
    End Sub

    Private Sub AddPic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddPic.Click
        OpenFileDialog1.Title = "Избери снимка"
        OpenFileDialog1.Filter = "jpeg files (*.jpg)|*.jpg|png files (*.png)|*.png"
        ' ImageOpen runs whether or not the dialog was confirmed. PicSet.Text only changes in
        ' FileOk, so after Cancel it keeps its earlier path.
        OpenFileDialog1.ShowDialog() : ImageOpen()
    End Sub

    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        ' The stream is opened only to be closed again. The useful effect is copying the chosen
        ' path into PicSet.Text.
        Dim MyFile As Stream = OpenFileDialog1.OpenFile() : PicSet.Text = OpenFileDialog1.FileName : If (MyFile IsNot Nothing) Then MyFile.Close()
    End Sub

    Private Sub RemovePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RemovePic.Click
        DeletePicture()
    End Sub

    Private Sub btnSaveData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveData.Click
        ' sex follows the two radio buttons: 0 when neither is checked, which the save check below
        ' refuses.
        sex = 0
        ' If both radio buttons were somehow checked, the second test wins and sex is 2.
        If SexMan.Checked = True Then sex = 1
        If SexWomen.Checked = True Then sex = 2
        ' Empty optional fields are replaced with "-" in the text boxes themselves, so the form
        ' shows the placeholders after saving.
        If Name2.Text = "" Then Name2.Text = "-"
        If Name3.Text = "" Then Name3.Text = "-"
        If Addres.Text = "" Then Addres.Text = "-"
        If PhoneN.Text = "" Then PhoneN.Text = "-"
        If email.Text = "" Then email.Text = "-"
        If workplace.Text = "" Then workplace.Text = "-"
        ' The opened record's row: a refused save keeps it, an accepted one takes the file just saved.
        Dim opened As String = ""
        If NameopenedF = True Then opened = ListFind.Text
        If Name1.Text <> "" And sex <> 0 Then
            ' NameopenedF is set True after a save and reset to False by the "new record" menu
            ' item: the record just saved is the opened one, as DataRead leaves it, with its row
            ' selected and its dates shown. ZapisData has refreshed the list; its items, and
            ' NameFiles after an update, are file names on Windows and full paths under Mono.
            ReplaceCharatersText() : setName() : ZapisData() : NameopenedF = True : opened = NameFiles
            ToolStripStatusLabel5.Text = CreateDate : ToolStripStatusLabel7.Text = UpdDate
        Else
            MsgBox("Не е въведено първо име и пол !" & Chr(13) & Chr(10) & "Необходимо условие за създаване на запис !", MsgBoxStyle.Information, "ProFiles")
            ' On a refused save, the file list and total are refreshed instead.
            FilesView() : ToolStripStatusLabel1.Text = "Общо: " & ListFiles.Items.Count
        End If
        For i = 0 To ListFind.Items.Count - 1
            ' Names are compared by their file-name part, so a bare name and a full path ending in
            ' that name match. The same index is selected in ListRes and ListFind, which relies on
            ' the two lists holding their entries in the same order.
            If IO.Path.GetFileName(ListFind.Items(i)) = IO.Path.GetFileName(opened) Then ListRes.SelectedIndex = i : ListFind.SelectedIndex = i
        Next
    End Sub

    Private Sub btnEraseData_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEraseData.Click
        DeletePerson()
    End Sub

    Private Sub WaterMark_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WaterMark.Click
        ' Form2 only opens when PicSet names a file that exists. An empty path or a missing file
        ' shows a message instead.
        If PicSet.Text <> "" Then
            If File.Exists(PicSet.Text) = True Then
                Form2.ShowDialog()
            Else
                MsgBox("Посочения файл за снимка не е намерен !" & Chr(13) & Chr(10) & "Тази опция е валидна за съществуваща снимка !", MsgBoxStyle.Information, "ProFiles")
            End If
        Else
            MsgBox("Няма избрана снимка за визуализация !" & Chr(13) & Chr(10) & "Тази опция е валидна за съществуваща снимка !", MsgBoxStyle.Information, "ProFiles")

        End If
    End Sub

    Private Sub NewRecordToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewRecordToolStripMenuItem.Click
        If SaveStatus.Checked = True Then
            ' Fields are cleared only in save mode. The combos go back to their index-0 defaults
            ' and the picture and its warning labels are hidden.
            Name1.Text = "" : Name2.Text = "" : Name3.Text = "" : SexMan.Checked = False : SexWomen.Checked = False : dateDay.SelectedIndex = 0 : dateMonth.SelectedIndex = 0 : dateYear.SelectedIndex = 0
            Addres.Text = "" : email.Text = "" : PhoneN.Text = "" : workplace.Text = "" : PicSet.Text = "" : PictureBox1.Image = Nothing : Label14.Visible = False : Label15.Visible = False : Brother1.SelectedIndex = 0 : Sister1.SelectedIndex = 0
            ' With the flag reset, the next save no longer reselects the previously opened row if
            ' it is refused.
            NameopenedF = False
        Else
            MsgBox("За добавяне на нов елемент -> Работен режим - 'Добавяне / Актуализация'.", MsgBoxStyle.Information, "ProFiles")
        End If
    End Sub

    Private Sub MovePicsInToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MovePicsInToolStripMenuItem.Click
        MovePics()
    End Sub

    Private Sub AboutProfilesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutProfilesToolStripMenuItem.Click
        MsgBox("Иван Иванов - author@mail.example", MsgBoxStyle.Information, "ProFiles")
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub ListRes_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListRes.DoubleClick
        DataRead()
    End Sub

    Private Sub PictureBox1_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox1.DoubleClick
        If PicSet.Text <> "" Then
            ' Explorer's /select, switch opens the folder with the picture highlighted. The path
            ' is wrapped in quotes so that spaces in it survive the command line.
            If File.Exists(PicSet.Text) Then Shell("explorer /select,""" & PicSet.Text & """", AppWinStyle.NormalFocus)
        End If
    End Sub

    Private Sub txtSearch_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSearch.TextChanged
        ' The colours are reset only when the box is emptied. Typing text leaves any colours set
        ' elsewhere unchanged.
        If txtSearch.Text = "" Then txtSearch.ForeColor = Color.Black : txtSearch.BackColor = Color.White
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        MsgBox("Иван Иванов - author@mail.example", MsgBoxStyle.Information, "ProFiles")
    End Sub

    Private Sub SaveAndActualizedToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveAndActualizedToolStripMenuItem.Click
        ' Checking the mode control raises its CheckedChanged, and that handler does the enabling.
        ' ViewAndSearch below works the same way for search mode.
        SaveStatus.Checked = True
    End Sub

    Private Sub ViewAndSearchToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewAndSearchToolStripMenuItem.Click
        SearchStatus.Checked = True
    End Sub
End Class
