Imports System.IO
Imports System.Windows.Forms
Imports Profiles_new.Module1
Imports Xunit

' One test a job of JOBS.md, through Form1, Form2 and Module1 as the program joins them, then the rules
' that the jobs rest on.
Public Class JobTests

    <Fact> Sub Job01_StartListsTheRecordsAndMakesTheImagesFolder()
        Run(Sub()
                PutAnna()
                PutBoris()
                Start()
                ' The names are sorted before comparing, so the check does not rest on the order
                ' the files are read in. Each row is the first name and the surname from the
                ' file's first and third lines, joined by one space; Anna's middle name Ivanova
                ' does not appear.
                Assert.Equal({"Anna Petrova", "Boris Georgiev"}, Form1.ListRes.Items.Cast(Of String)().OrderBy(Function(n) n))
                ' ToolStripStatusLabel1 shows the total number of records, two here. Job03, Job07
                ' and Job08 check that it follows every save and delete.
                Assert.Equal("Общо: 2", Form1.ToolStripStatusLabel1.Text)
                ' GetFiles checks elsewhere in these tests list only files, so this subfolder
                ' never shows up in those counts.
                Assert.True(Directory.Exists(Path.Combine("C:\profiles", "images")))
            End Sub)
    End Sub

    <Fact> Sub Job02_WorkModeEnablesAndDisablesTheEditButtons()
        Run(Sub()
                Start()
                ' All five edit controls switch together. Each mode is tried once from the status
                ' strip item and once from the menu item.
                Dim edit = {Form1.btnSaveData, Form1.btnEraseData, Form1.AddPic, Form1.RemovePic, Form1.WaterMark}
                Assert.All(edit, Sub(b) Assert.False(b.Enabled))
                Form1.SaveStatus.PerformClick()
                Assert.All(edit, Sub(b) Assert.True(b.Enabled))
                Form1.SearchStatus.PerformClick()
                Assert.All(edit, Sub(b) Assert.False(b.Enabled))
                Form1.SaveAndActualizedToolStripMenuItem.PerformClick()
                Assert.All(edit, Sub(b) Assert.True(b.Enabled))
                Form1.ViewAndSearchToolStripMenuItem.PerformClick()
                Assert.All(edit, Sub(b) Assert.False(b.Enabled))
            End Sub)
    End Sub

    <Fact> Sub Job03_SaveANewRecord()
        Run(Sub()
                Start()
                Form1.SaveStatus.PerformClick()
                ' The space typed inside "Ve ra" is expected to be gone from the saved first name,
                ' as the next lines show "Vera".
                Form1.Name1.Text = "Ve ra" : Form1.Name3.Text = "Koleva" : Form1.SexWomen.Checked = True
                Form1.btnSaveData.PerformClick()
                ' Single also proves that exactly one record file was written.
                Dim saved = Directory.GetFiles("C:\profiles", "*.dat").Single()
                ' The new file's name is eight lowercase letters or digits, the same pattern the
                ' last test in this file requires of symbolchr after setName.
                Assert.Matches("^[0-9a-z]{8}\.dat$", Path.GetFileName(saved))
                Dim lines = File.ReadAllLines(saved)
                ' Sixteen lines, the same count PutAnna lays down, so a saved record and a
                ' prepared one share one layout.
                Assert.Equal(16, lines.Length)
                ' An empty middle name is stored as "-", and a woman gets sex code "2"; Boris's
                ' prepared record uses "1" for a man.
                Assert.Equal({"Vera", "-", "Koleva", "2"}, lines.Take(4))
                Assert.Equal({"Vera Koleva"}, Form1.ListRes.Items.Cast(Of String)())
                Assert.Equal("Общо: 1", Form1.ToolStripStatusLabel1.Text)
            End Sub)
    End Sub

    <Fact> Sub Job03_SaveIsRefusedWithoutFirstNameOrSex()
        Run(Sub()
                Start()
                Form1.SaveStatus.PerformClick()
                Form1.Name1.Text = "Vera"
                ' Answer must be armed before the click, because the message box blocks inside
                ' PerformClick. Its timer answers from within the box's own loop.
                Answer()
                Form1.btnSaveData.PerformClick()
                Assert.StartsWith("Не е въведено първо име и пол !", Said)
                Form1.Name1.Text = ""
                Form1.SexMan.Checked = True
                Answer()
                Form1.btnSaveData.PerformClick()
                Assert.StartsWith("Не е въведено първо име и пол !", Said)
                ' No file at all may be written by a refused save. The images subfolder is not a
                ' file and does not count.
                Assert.Empty(Directory.GetFiles("C:\profiles"))
            End Sub)
    End Sub

    <Fact> Sub Job03_AfterNewASaveWithoutSexIsRefusedThoughTheRecordBeforeHadOne()
        Run(Sub()
                Start()
                Form1.SaveStatus.PerformClick()
                Form1.Name1.Text = "Georgi" : Form1.SexMan.Checked = True
                Form1.btnSaveData.PerformClick()
                Form1.NewRecordToolStripMenuItem.PerformClick()
                ' Georgi's sex option must not carry over to the fresh form after New, so Elena,
                ' with no sex ticked, is refused.
                Form1.Name1.Text = "Elena"
                Answer()
                Form1.btnSaveData.PerformClick()
                Assert.StartsWith("Не е въведено първо име и пол !", Said)
                Assert.Single(Directory.GetFiles("C:\profiles", "*.dat"))
            End Sub)
    End Sub

    <Fact> Sub Job04_SearchByPartOfTheName()
        Run(Sub()
                PutAnna()
                PutBoris()
                Start()
                ' The second row is searched for, so that the row found and its file must be kept in step.
                Dim second As String = Form1.ListRes.Items(1)
                ' Worked example: if the second row is "Boris Georgiev", the surname "Georgiev"
                ' gives Substring(1, 4) = "eorg", upper-cased to "EORG". The search must therefore
                ' match ignoring case and in the middle of a word.
                Form1.txtSearch.Text = second.Split(" "c)(1).Substring(1, 4).ToUpper()
                Form1.FindData.PerformClick()
                Assert.Equal({second}, Form1.ListRes.Items.Cast(Of String)())
                Assert.Equal("Намерени : 1", Form1.ToolStripStatusLabel2.Text)
                ' Index 0 of the filtered list must open the file of the row found, not the first
                ' file of the full list.
                Form1.ListRes.SelectedIndex = 0 : Form1.btnOpen.PerformClick()
                Assert.Equal(second.Split(" "c)(0), Form1.Name1.Text)

                ' A search with no hits empties the list and tints the search box Tomato.
                Form1.txtSearch.Text = "zzz"
                Form1.FindData.PerformClick()
                Assert.Empty(Form1.ListRes.Items)
                Assert.Equal(Drawing.Color.Tomato, Form1.txtSearch.BackColor)

                Form1.txtSearch.Text = ""
                ' Clearing the text alone restores White, before any new search runs.
                Assert.Equal(Drawing.Color.White, Form1.txtSearch.BackColor)
                ' An empty search is expected to list nothing, not every record.
                Form1.FindData.PerformClick()
                Assert.Empty(Form1.ListRes.Items)
            End Sub)
    End Sub

    <Fact> Sub Job05_ShowAllAgain()
        Run(Sub()
                PutAnna()
                PutBoris()
                Start()
                Form1.txtSearch.Text = "Boris"
                Form1.FindData.PerformClick()
                Form1.btnShowAll.PerformClick()
                ' Show all brings back both rows and also empties the search box.
                Assert.Equal(2, Form1.ListRes.Items.Count)
                Assert.Equal("", Form1.txtSearch.Text)
            End Sub)
    End Sub

    <Fact> Sub Job06_OpenARecordIntoTheForm()
        Run(Sub()
                OpenAnna()
                Assert.Equal({"Anna", "Ivanova", "Petrova", "Sofia", "0888", "a@b.c", "School"},
                             {Form1.Name1.Text, Form1.Name2.Text, Form1.Name3.Text, Form1.Addres.Text, Form1.PhoneN.Text, Form1.email.Text, Form1.workplace.Text})
                Assert.True(Form1.SexWomen.Checked)
                Assert.False(Form1.SexMan.Checked)
                Assert.Equal({"3", "4", "1984", "1", "2"}, {Form1.dateDay.Text, Form1.dateMonth.Text, Form1.dateYear.Text, Form1.Brother1.Text, Form1.Sister1.Text})
                Assert.Equal("01:02/03.04.2005", Form1.ToolStripStatusLabel5.Text)
                ' The last two file lines, the created and changed stamps, are shown exactly as
                ' stored.
                Assert.Equal("06:07/08.09.2010", Form1.ToolStripStatusLabel7.Text)
                ' Anna's photo line is empty here, and Label14 is expected to be shown. Job11
                ' expects the same after a photo is removed.
                Assert.True(Form1.Label14.Visible)
            End Sub)
    End Sub

    <Fact> Sub Job07_UpdateAnOpenedRecordKeepsItsFileAndCreatedDate()
        Run(Sub()
                OpenAnna()
                Form1.Addres.Text = "Varna"
                Form1.btnSaveData.PerformClick()
                Dim lines = File.ReadAllLines(Directory.GetFiles("C:\profiles", "*.dat").Single())
                ' Indexes are zero-based: 0 is the first name, 7 the address and 14 the created
                ' stamp. The created stamp is kept from the file that was read.
                Assert.Equal({"Anna", "Varna", "01:02/03.04.2005"}, {lines(0), lines(7), lines(14)})
                ' Index 15, the changed stamp, is rewritten as two-digit hour and minute, a slash,
                ' then today's date as dd.MM.yyyy.
                Assert.Matches("^\d\d:\d\d/" & Date.Today.ToString("dd.MM.yyyy") & "$", lines(15))
                ' Опресни clears the list's selection; the next save still rewrites the opened record.
                Form1.btnShowAll.PerformClick()
                Form1.PhoneN.Text = "0999"
                Form1.btnSaveData.PerformClick()
                ' Index 8 is the phone. The file keeps its name anna.dat, so no second file
                ' appears.
                Assert.Equal("0999", File.ReadAllLines(Path.Combine("C:\profiles", "anna.dat"))(8))
            End Sub)
    End Sub

    <Fact> Sub Job07_ARecordJustSavedIsTheOneThatTheNextSaveAndDeleteTake()
        Run(Sub()
                Start()
                Form1.SaveStatus.PerformClick()
                Form1.Name1.Text = "Elena" : Form1.SexWomen.Checked = True
                Form1.btnSaveData.PerformClick()
                Dim saved = Directory.GetFiles("C:\profiles", "*.dat").Single()
                Dim created = File.ReadAllLines(saved)(14)
                Form1.Addres.Text = "Burgas"
                Form1.btnSaveData.PerformClick()
                ' Comparing with a one-item array proves the second save reused the same file and
                ' added none.
                Assert.Equal({saved}, Directory.GetFiles("C:\profiles", "*.dat"))
                Dim lines = File.ReadAllLines(saved)
                ' The created stamp read after the first save must survive the second save
                ' unchanged.
                Assert.Equal({"Elena", "Burgas", created}, {lines(0), lines(7), lines(14)})
                Answer(DialogResult.Yes)
                Form1.btnEraseData.PerformClick()
                Assert.False(File.Exists(saved))
                ' The count drops to zero after the confirmed delete.
                Assert.Equal("Общо: 0", Form1.ToolStripStatusLabel1.Text)
            End Sub)
    End Sub

    <Fact> Sub Job07_AfterARefusedSaveTheOpenedRecordIsStillTheOneSavedAndDeleted()
        Run(Sub()
                Start()
                Form1.SaveStatus.PerformClick()
                Form1.Name1.Text = "Georgi" : Form1.SexMan.Checked = True : Form1.Addres.Text = "Sofia"
                Form1.btnSaveData.PerformClick()
                Dim georgi = Directory.GetFiles("C:\profiles", "*.dat").Single()
                Form1.NewRecordToolStripMenuItem.PerformClick()
                Form1.Name1.Text = "Elena" : Form1.SexWomen.Checked = True
                Form1.btnSaveData.PerformClick()
                Dim elena = Directory.GetFiles("C:\profiles", "*.dat").Single(Function(f) f <> georgi)
                Dim elenaText = File.ReadAllText(elena)
                ' FindString selects the row that begins with "Georgi", so the test does not
                ' depend on the list's order.
                Form1.ListRes.SelectedIndex = Form1.ListRes.FindString("Georgi") : Form1.btnOpen.PerformClick()
                Form1.Name1.Text = ""
                Answer()
                Form1.btnSaveData.PerformClick()
                Assert.StartsWith("Не е въведено първо име и пол !", Said)
                ' After the refused save, the opened record is still Georgi's. Its file is
                ' rewritten rather than a new one being made.
                Form1.Name1.Text = "Georgii" : Form1.Addres.Text = "Varna"
                Form1.btnSaveData.PerformClick()
                Assert.Equal(2, Directory.GetFiles("C:\profiles", "*.dat").Length)
                Dim lines = File.ReadAllLines(georgi)
                Assert.Equal({"Georgii", "Varna"}, {lines(0), lines(7)})
                ' Elena's file is compared as whole text, so any stray write to it would fail
                ' here.
                Assert.Equal(elenaText, File.ReadAllText(elena))
                Answer(DialogResult.Yes)
                Form1.btnEraseData.PerformClick()
                Assert.False(File.Exists(georgi))
                Assert.True(File.Exists(elena))
            End Sub)
    End Sub

    <Fact> Sub Job08_DeleteARecordOnlyAfterYes()
        Run(Sub()
                OpenAnna()
                Answer(DialogResult.No)
                Form1.btnEraseData.PerformClick()
                ' The question names the record by first name and surname, as its list row does.
                Assert.Equal("Да се изтрие ли Anna Petrova ?", Said)
                Assert.True(File.Exists(Path.Combine("C:\profiles", "anna.dat")))
                Form1.btnShowAll.PerformClick()
                Answer(DialogResult.Yes)
                Form1.btnEraseData.PerformClick()
                Assert.False(File.Exists(Path.Combine("C:\profiles", "anna.dat")))
                ' After the delete the form is emptied as well as the file removed.
                Assert.Equal("", Form1.Name1.Text)
                Assert.Equal("Общо: 0", Form1.ToolStripStatusLabel1.Text)
            End Sub)
    End Sub

    <Fact> Sub Job09_NewRecordClearsTheFormOnlyInAddMode()
        Run(Sub()
                PutAnna()
                Start()
                Form1.ListRes.SelectedIndex = 0 : Form1.btnOpen.PerformClick()
                Answer()
                Form1.NewRecordToolStripMenuItem.PerformClick()
                ' In view mode, New only shows this message and leaves the opened record in the
                ' form.
                Assert.Equal("За добавяне на нов елемент -> Работен режим - 'Добавяне / Актуализация'.", Said)
                Assert.Equal("Anna", Form1.Name1.Text)
                Form1.SaveStatus.PerformClick()
                Form1.NewRecordToolStripMenuItem.PerformClick()
                ' In add mode, New clears the names, the address and the sex, and sets dateDay to
                ' index 0 rather than -1.
                Assert.Equal({"", "", "", False, 0}, {Form1.Name1.Text, Form1.Name3.Text, Form1.Addres.Text, Form1.SexWomen.Checked, Form1.dateDay.SelectedIndex})
                ' What is saved next is a new record beside the opened one.
                Form1.Name1.Text = "Vera" : Form1.SexWomen.Checked = True
                Form1.btnSaveData.PerformClick()
                ' Two files now: Anna's, untouched, and Vera's new one.
                Assert.Equal(2, Directory.GetFiles("C:\profiles", "*.dat").Length)
            End Sub)
    End Sub

    <Fact> Sub Job10_ChooseAPhotoOrShowThatItIsMissing()
        Run(Sub()
                Dim pic = Photo("face.png")
                ' The photo path points at a file that does not exist, so Label15 is expected to
                ' be shown and no image loaded.
                OpenAnna(Path.GetFullPath("gone.png"))
                Assert.True(Form1.Label15.Visible)
                Assert.Null(Form1.PictureBox1.Image)
                ' Choose must be armed before AddPic, because the open-file dialog is modal.
                Choose(Form1.OpenFileDialog1, pic)
                Form1.AddPic.PerformClick()
                ' PicSet holds the full path chosen.
                Assert.Equal(pic, Form1.PicSet.Text)
                ' The width of 200 proves the picture file made by Photo was really loaded.
                Assert.Equal(200, Form1.PictureBox1.Image.Width)
                Assert.False(Form1.Label15.Visible)
            End Sub)
    End Sub

    <Fact> Sub Job11_RemoveThePhotoAfterYesKeepsTheFile()
        Run(Sub()
                Dim pic = Photo("face.png")
                OpenAnna(pic)
                Answer(DialogResult.Yes)
                Form1.RemovePic.PerformClick()
                Assert.StartsWith("Да се премахне ли снимка на Anna Petrova ?", Said)
                Assert.Equal("", Form1.PicSet.Text)
                Assert.Null(Form1.PictureBox1.Image)
                Assert.True(Form1.Label14.Visible)
                ' Only the record's link to the photo is cleared; the picture file stays on disk.
                Assert.True(File.Exists(pic))
            End Sub)
    End Sub

    <Fact> Sub Job13_MovePhotosCopiesEachRecordsPhotoAndCountsThem()
        Run(Sub()
                Start()
                Answer()
                Form1.MovePicsInToolStripMenuItem.PerformClick()
                ' No records exist yet, so there is nothing to copy.
                Assert.StartsWith("Няма асоциирани изображения", Said)
                PutAnna(Photo("anna.png"))
                PutBoris(Photo("boris.png"))
                ' Vera's photo line, index 13, is empty, so only two of the three records have a
                ' photo to copy.
                Put("vera.dat", "Vera", "-", "Koleva", "2", "0", "0", "0", "-", "-", "-", "-", "0", "0", "", "x", "y")
                Form1.btnShowAll.PerformClick()
                ' An older copy of Anna's photo is replaced; before the second run the folder itself is gone.
                Dim copies = Path.Combine("C:\profiles", "images")
                ' A stale file with Anna's photo name must be overwritten, not skipped.
                File.WriteAllText(Path.Combine(copies, "anna.png"), "old")
                For Each time In {1, 2}
                    ' On the second pass the images folder is deleted first, so the copy must
                    ' create it again.
                    If time = 2 Then Directory.Delete(copies, True)
                    Answer()
                    Form1.MovePicsInToolStripMenuItem.PerformClick()
                    Assert.StartsWith("2 файла са копирани", Said)
                    ' The relative name "anna.png" resolves in the working folder, where Photo
                    ' wrote the source picture.
                    Assert.Equal(File.ReadAllBytes("anna.png"), File.ReadAllBytes(Path.Combine(copies, "anna.png")))
                Next
                ' Exactly two copies, each named after its source file.
                Assert.Equal({"anna.png", "boris.png"}, Directory.GetFiles(copies).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
            End Sub)
    End Sub

    <Fact> Sub Job14_AboutTheAuthorFromMenuAndButton()
        Run(Sub()
                Start()
                Answer()
                Form1.AboutProfilesToolStripMenuItem.PerformClick()
                Assert.Equal("Иван Иванов - author@mail.example", Said)
                Answer()
                Form1.Button1.PerformClick()
                ' The menu item and Button1 are expected to show the same text.
                Assert.Equal("Иван Иванов - author@mail.example", Said)
            End Sub)
    End Sub

    <Fact> Sub Job15_CloseFromTheMenu()
        Run(Sub()
                Start()
                ' The reference is kept because the Form1 property of My.Forms gives a new
                ' instance once the old one is disposed.
                Dim main = Form1
                main.CloseToolStripMenuItem.PerformClick()
                Assert.True(main.IsDisposed)
            End Sub)
    End Sub

    <Fact> Sub Job16_DoubleClickOnThePhotoShowsItsFolder()
        Run(Sub()
                ' The stand-in is reached through a wrapper on PATH that keeps what it shows.
                Dim stand = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "explorer"))
                ' The shell script is named explorer and written in the working folder. It passes
                ' its arguments on and sends their output to shown.txt.
                File.WriteAllText("explorer", "#!/bin/sh" & vbLf & "exec '" & stand & "' ""$@"" > shown.txt" & vbLf)
                Diagnostics.Process.Start("chmod", "+x explorer").WaitForExit()
                ' Putting the working folder first on PATH makes the name "explorer" resolve to
                ' this script.
                Environment.SetEnvironmentVariable("PATH", Environment.CurrentDirectory & ":" & Environment.GetEnvironmentVariable("PATH"))
                Start()
                DoubleClick(Form1.PictureBox1)
                ' PicSet is empty on the first double click. After waiting one second, no output
                ' file may exist.
                Threading.Thread.Sleep(1000)
                Assert.False(File.Exists("shown.txt"))
                Dim pic = Photo("my face.png")
                Form1.PicSet.Text = pic
                DoubleClick(Form1.PictureBox1)
                ' The output is polled for up to 100 × 100 ms = 10 s, until it holds the "file:"
                ' line.
                For wait = 1 To 100
                    If File.Exists("shown.txt") AndAlso File.ReadAllText("shown.txt").Contains("file:") Then Exit For
                    Threading.Thread.Sleep(100)
                Next
                ' The folder is passed as a whole path, and the file name alone keeps its space
                ' intact.
                Assert.Equal("folder: " & Environment.CurrentDirectory & vbLf & "file: my face.png" & vbLf, File.ReadAllText("shown.txt"))
            End Sub)
    End Sub

    <Fact> Sub NewRecordNamesAreEightDigitsOrLettersFromASeededGenerator()
        Dim unseeded As Single
        ' VB's Rnd keeps its seed per thread, so a fresh thread that never seeds gets the default
        ' first value.
        Dim t As New Threading.Thread(Sub() unseeded = Rnd())
        t.Start() : t.Join()
        Run(Sub()
                Start()
                ' Start is expected to seed the generator, so the first value on Run's own fresh
                ' thread differs from that default.
                Assert.NotEqual(unseeded, Rnd())
                For Each time In Enumerable.Range(1, 50)
                    setName()
                    ' Each of 50 calls must leave symbolchr as exactly eight lowercase letters or
                    ' digits.
                    Assert.Matches("^[0-9a-z]{8}$", symbolchr)
                Next
            End Sub)
    End Sub
End Class
