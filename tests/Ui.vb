Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports Profiles_new.Module1

<Assembly: Xunit.CollectionBehavior(DisableTestParallelization:=True)>

' Runs each test as a fresh start of the program: on a thread of its own, so that My.Forms gives it a new
' Form1 and Form2, in an empty working folder, where "C:\profiles" is then the records folder. A dialog
' that a test reaches is answered by the test itself, from a timer that ticks inside the dialog's loop.
Module Ui
    Public Said As String

    ReadOnly Property Form1 As Profiles_new.Form1
        Get
            Return Profiles_new.My.MyProject.Forms.Form1
        End Get
    End Property

    ReadOnly Property Form2 As Profiles_new.Form2
        Get
            Return Profiles_new.My.MyProject.Forms.Form2
        End Get
    End Property

    Sub Run(body As Action)
        Dim failed As Exception = Nothing
        Dim t As New Threading.Thread(
            Sub()
                Try
                    sex = "0" : NameopenedF = False : UpdateCurrent = 0 : LoadPic = Nothing
                    Environment.CurrentDirectory = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName
                    body()
                Catch ex As Exception
                    failed = ex
                Finally
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                        f.Dispose()
                    Next
                End Try
            End Sub)
        t.SetApartmentState(Threading.ApartmentState.STA)
        t.Start()
        If Not t.Join(60000) Then Throw New TimeoutException("a dialog waited for a person")
        If failed IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failed).Throw()
    End Sub

    ' Starts the program as My.MyApplication does: the form that OnCreateMainForm names is shown.
    Sub Start()
        Dim app = Profiles_new.My.MyProject.Application
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        app.GetType().GetMethod("OnCreateMainForm", flags).Invoke(app, Nothing)
        DirectCast(app.GetType().GetProperty("MainForm", flags).GetValue(app), Form).Show()
        Application.DoEvents()
    End Sub

    ' Once a dialog of the given class shows, hands it to act, inside that dialog's own loop.
    Sub OnDialog(kind As String, act As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick,
            Sub()
                For Each f As Form In Application.OpenForms
                    If f.GetType().Name = kind AndAlso f.Visible Then t.Stop() : act(f) : Return
                Next
            End Sub
        t.Start()
    End Sub

    ' Answers the next message box with the given button and keeps its text in Said.
    Sub Answer(Optional result As DialogResult = DialogResult.OK)
        Said = Nothing
        OnDialog("MessageBoxForm",
            Sub(f)
                Said = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                f.DialogResult = result
            End Sub)
    End Sub

    ' Types a file name into the next open-file dialog and presses its Open button.
    Sub Choose(dialog As FileDialog, file As String)
        Dim flags = BindingFlags.NonPublic Or BindingFlags.Instance
        OnDialog("DialogForm",
            Sub(f)
                DirectCast(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(dialog), ComboBox).Text = file
                DirectCast(GetType(FileDialog).GetField("openSaveButton", flags).GetValue(dialog), Button).PerformClick()
            End Sub)
    End Sub

    ' Lays a record file into the records folder, one value a line, in the order ZapisData writes them.
    Sub Put(file As String, ParamArray lines() As String)
        Directory.CreateDirectory("C:\profiles")
        IO.File.WriteAllText(Path.Combine("C:\profiles", file), String.Join(vbCrLf, lines) & vbCrLf)
    End Sub

    Sub PutAnna(Optional photo As String = "")
        Put("anna.dat", "Anna", "Ivanova", "Petrova", "2", "3", "4", "5", "Sofia", "0888", "a@b.c", "School", "1", "2", photo, "01:02/03.04.2005", "06:07/08.09.2010")
    End Sub

    ' Starts the program with Anna's record, opens it and turns to add and update mode.
    Sub OpenAnna(Optional photo As String = "")
        PutAnna(photo)
        Start()
        Form1.ListRes.SelectedIndex = 0 : Form1.btnOpen.PerformClick()
        Form1.SaveStatus.PerformClick()
    End Sub

    Sub PutBoris(Optional photo As String = "")
        Put("boris.dat", "Boris", "-", "Georgiev", "1", "0", "0", "0", "-", "-", "-", "-", "0", "0", photo, "x", "y")
    End Sub

    ' A white picture file in the working folder; its full path.
    Function Photo(file As String) As String
        Using b As New Drawing.Bitmap(200, 100)
            Drawing.Graphics.FromImage(b).Clear(Drawing.Color.White)
            b.Save(file, Drawing.Imaging.ImageFormat.Png)
        End Using
        Return Path.GetFullPath(file)
    End Function

    ' True when the picture holds anything but white, as a watermark on a white photo.
    Function Marked(picture As Drawing.Image) As Boolean
        Dim b As New Drawing.Bitmap(picture)
        For x = 0 To b.Width - 1
            For y = 0 To b.Height - 1
                If b.GetPixel(x, y).ToArgb() <> Drawing.Color.White.ToArgb() Then Return True
            Next
        Next
        Return False
    End Function

    Sub DoubleClick(control As Control)
        GetType(Control).GetMethod("OnDoubleClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
    End Sub
End Module
