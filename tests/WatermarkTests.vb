Imports System.Drawing
Imports System.IO
Imports System.Windows.Forms
Imports Profiles_new.Module1
Imports Xunit

' Job 12: the watermark dialog, opened from Form1 on a record whose photo is a white picture.
Public Class WatermarkTests

    <Fact> Sub DrawsTheNameInTheChosenSizeColourAndPosition()
        Run(Sub()
                OpenAnna(Photo("face.png"))
                Dim shown As Image = Nothing
                OnDialog("Form2", Sub(f)
                                      Form2.ComboBox1.SelectedIndex = 2 : Form2.ComboBox2.SelectedIndex = 2
                                      Form2.Pos1.Value = 10 : Form2.Pos2.Value = 20
                                      ' The image is captured while the dialog is still open,
                                      ' because the tests in this file show the preview is dropped
                                      ' after closing.
                                      shown = Form1.PictureBox1.Image
                                      f.Close()
                                  End Sub)
                Form1.WaterMark.PerformClick()
                ' LoadPic holds the unmarked photo, so the expected picture is that photo with the
                ' name drawn on it.
                Dim expected As New Bitmap(LoadPic)
                Graphics.FromImage(expected).DrawString("Anna Petrova", New Font("Arial", 20), Brushes.Red, 10, 20)
                Dim drawn As New Bitmap(shown)
                ' All 200 × 100 pixels of the picture Photo makes are compared one by one.
                For x = 0 To 199
                    For y = 0 To 99
                        Assert.Equal(expected.GetPixel(x, y), drawn.GetPixel(x, y))
                    Next
                Next
            End Sub)
    End Sub

    <Fact> Sub NewRecordSavesTheMarkedPictureUnderTheNameTyped()
        Run(Sub()
                OpenAnna(Photo("face.png"))
                OnDialog("Form2", Sub(f)
                                      Form2.RadioButton2.Checked = True
                                      Form2.txtNameNew.Text = "my mark?:*<>|""/\'!="
                                      ' Spaces and punctuation are stripped as the name is typed,
                                      ' so only letters remain.
                                      Assert.Equal("mymark", Form2.txtNameNew.Text)
                                      ' Answer is armed from inside the dialog's loop, because
                                      ' Button1 raises a message box of its own.
                                      Answer()
                                      Form2.Button1.PerformClick()
                                      f.Close()
                                  End Sub)
                Form1.WaterMark.PerformClick()
                Assert.StartsWith("Файла е записан в папка: 'C:\profiles'.", Said)
                ' The marked copy is saved as a .jpg in the records folder, under the name typed.
                Assert.True(Marked(Image.FromFile(Path.Combine("C:\profiles", "mymark.jpg"))))
                ' The mark stays off the current photo, now and at the next record save.
                Assert.False(Marked(Form1.PictureBox1.Image))
                Form1.btnSaveData.PerformClick()
                ' Saving the record afterwards must not mark the current photo either.
                Assert.False(Marked(Image.FromFile(Form1.PicSet.Text)))
            End Sub)
    End Sub

    <Fact> Sub UpdateCurrentWritesTheMarkOverThePhotoAtTheNextRecordSave()
        Run(Sub()
                OpenAnna(Photo("face.png"))
                ' Closing the dialog with no choice keeps the default mode, which marks the
                ' current photo.
                OnDialog("Form2", Sub(f) f.Close())
                Form1.WaterMark.PerformClick()
                ' The photo file stays unmarked until the record is saved.
                Assert.False(Marked(Image.FromFile(Form1.PicSet.Text)))
                Form1.btnSaveData.PerformClick()
                Assert.True(Marked(Image.FromFile(Form1.PicSet.Text)))
            End Sub)
    End Sub

    <Fact> Sub CancelDropsTheMark()
        Run(Sub()
                OpenAnna(Photo("face.png"))
                OnDialog("Form2", Sub(f)
                                      ' While the dialog is open, the preview already carries the
                                      ' mark.
                                      Assert.True(Marked(Form1.PictureBox1.Image))
                                      ' Button2 drops the mark, both from the preview and from the
                                      ' next save.
                                      Form2.Button2.PerformClick()
                                      f.Close()
                                  End Sub)
                Form1.WaterMark.PerformClick()
                Assert.False(Marked(Form1.PictureBox1.Image))
                Form1.btnSaveData.PerformClick()
                Assert.False(Marked(Image.FromFile(Form1.PicSet.Text)))
            End Sub)
    End Sub

    <Fact> Sub TheButtonOnlyOpensTheDialogForAnExistingPhoto()
        Run(Sub()
                Start()
                Form1.SaveStatus.PerformClick()
                Answer()
                Form1.WaterMark.PerformClick()
                ' Add mode with no photo path set is refused before any dialog opens.
                Assert.StartsWith("Няма избрана снимка за визуализация !", Said)
                Form1.PicSet.Text = Path.GetFullPath("gone.png")
                Answer()
                Form1.WaterMark.PerformClick()
                ' A path to a missing file gets a different refusal.
                Assert.StartsWith("Посочения файл за снимка не е намерен !", Said)
            End Sub)
    End Sub
End Class
