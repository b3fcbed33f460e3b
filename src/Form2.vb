''' <summary>
''' Lets the user pick one of five numbers and one of six colour names from two lists and two
''' position values, and calls WaterMark again whenever any of them changes. Two radio buttons
''' switch between a mode where the new-name box and Button1 are disabled and one where they are
''' enabled. Button1 calls ImageSaveAsNew, and Button2 zeroes UpdateCurrent and then calls
''' ImageOpen. The name box has spaces and a fixed set of punctuation stripped on every key press
''' and every text change. On load the form fills the lists, selects their first entries and clears
''' both the name box and ImageNameNew.
''' </summary>
Public Class Form2
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' If any step below raises an error, it is skipped and the remaining lines still run, so
        ' the form opens even when one step fails.
        On Error Resume Next
        ComboBox1.Items.Clear()
        ComboBox1.Items.Add(10)
        ComboBox1.Items.Add(15)
        ComboBox1.Items.Add(20)
        ComboBox1.Items.Add(25)
        ComboBox1.Items.Add(30)
        ComboBox2.Items.Clear()
        ComboBox2.Items.Add("Черно")
        ComboBox2.Items.Add("Бял")
        ComboBox2.Items.Add("Червен")
        ComboBox2.Items.Add("Зелен")
        ComboBox2.Items.Add("Син")
        ComboBox2.Items.Add("Жълт")
        ' Moving SelectedIndex from -1 to 0 raises SelectedIndexChanged, so each of these two
        ' lines calls WaterMark once during load.
        ComboBox1.SelectedIndex = 0
        ComboBox2.SelectedIndex = 0
        ' When this changes the value, RadioButton1_CheckedChanged runs, so the form starts with
        ' the name box and Button1 disabled.
        RadioButton1.Checked = True
        txtNameNew.Text = ""
        ImageNameNew = ""
    End Sub
    Private Sub txtNameNew_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtNameNew.KeyPress
        ' KeyPress fires before the typed character reaches Text, so this pass cleans only the
        ' text already there; TextChanged below catches the new character and any pasted text.
        If txtNameNew.Text.Contains(" ") Or txtNameNew.Text.Contains("/") Or txtNameNew.Text.Contains("\") Or txtNameNew.Text.Contains("'") Or txtNameNew.Text.Contains("*") Or txtNameNew.Text.Contains("!") Or txtNameNew.Text.Contains("=") Or txtNameNew.Text.Contains(">") Or txtNameNew.Text.Contains("<") Or txtNameNew.Text.Contains("|") Or _
         txtNameNew.Text.Contains("?") Or txtNameNew.Text.Contains(":") Or txtNameNew.Text.Contains(Chr(34)) Then
            txtNameNew.Text = txtNameNew.Text.Replace(" ", "")
            txtNameNew.Text = txtNameNew.Text.Replace("/", "")
            txtNameNew.Text = txtNameNew.Text.Replace("\", "")
            txtNameNew.Text = txtNameNew.Text.Replace("'", "")
            txtNameNew.Text = txtNameNew.Text.Replace("*", "")
            txtNameNew.Text = txtNameNew.Text.Replace("!", "")
            txtNameNew.Text = txtNameNew.Text.Replace("=", "")
            txtNameNew.Text = txtNameNew.Text.Replace(">", "")
            txtNameNew.Text = txtNameNew.Text.Replace("<", "")
            txtNameNew.Text = txtNameNew.Text.Replace(":", "")
            txtNameNew.Text = txtNameNew.Text.Replace("?", "")
            txtNameNew.Text = txtNameNew.Text.Replace("|", "")
            txtNameNew.Text = txtNameNew.Text.Replace(Chr(34), "")
            ' Assigning Text puts the caret back at the start, so it is moved to the end to let
            ' typing continue. For example, "my photo?" becomes "myphoto" with the caret after the
            ' last "o".
            txtNameNew.SelectionStart = txtNameNew.TextLength
        End If
    End Sub
    Private Sub txtNameNew_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtNameNew.TextChanged
        ' Setting Text inside this handler raises TextChanged again; the second pass finds none of
        ' these characters and does nothing, so the handler runs at most twice.
        If txtNameNew.Text.Contains(" ") Or txtNameNew.Text.Contains("/") Or txtNameNew.Text.Contains("\") Or txtNameNew.Text.Contains("'") Or txtNameNew.Text.Contains("*") Or txtNameNew.Text.Contains("!") Or txtNameNew.Text.Contains("=") Or txtNameNew.Text.Contains(">") Or txtNameNew.Text.Contains("<") Or txtNameNew.Text.Contains("|") Or _
           txtNameNew.Text.Contains("?") Or txtNameNew.Text.Contains(":") Or txtNameNew.Text.Contains(Chr(34)) Then
            txtNameNew.Text = txtNameNew.Text.Replace(" ", "")
            txtNameNew.Text = txtNameNew.Text.Replace("/", "")
            txtNameNew.Text = txtNameNew.Text.Replace("\", "")
            txtNameNew.Text = txtNameNew.Text.Replace("'", "")
            txtNameNew.Text = txtNameNew.Text.Replace("*", "")
            txtNameNew.Text = txtNameNew.Text.Replace("!", "")
            txtNameNew.Text = txtNameNew.Text.Replace("=", "")
            txtNameNew.Text = txtNameNew.Text.Replace(">", "")
            txtNameNew.Text = txtNameNew.Text.Replace("<", "")
            txtNameNew.Text = txtNameNew.Text.Replace(":", "")
            txtNameNew.Text = txtNameNew.Text.Replace("?", "")
            txtNameNew.Text = txtNameNew.Text.Replace("|", "")
            txtNameNew.Text = txtNameNew.Text.Replace(Chr(34), "")
            txtNameNew.SelectionStart = txtNameNew.TextLength
        End If
    End Sub

    ''' <summary>
    ''' CheckedChanged fires on both checking and unchecking, and this handler disables the controls
    ''' in either case; RadioButton2's handler likewise always enables them.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        txtNameNew.Enabled = False
        Button1.Enabled = False
    End Sub
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        txtNameNew.Enabled = True
        Button1.Enabled = True
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' UpdateCurrent is set to 0 before ImageOpen runs.
        UpdateCurrent = 0
        ImageOpen()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ImageSaveAsNew()
    End Sub

    ''' <summary>
    ''' This handler and the three below each call WaterMark, so it runs again with the latest list
    ''' selections and position values.
    ''' </summary>
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        WaterMark()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        WaterMark()
    End Sub

    Private Sub Pos1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pos1.ValueChanged
        WaterMark()
    End Sub
    Private Sub Pos2_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Pos2.ValueChanged
        WaterMark()
    End Sub
End Class
