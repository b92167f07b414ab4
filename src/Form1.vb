' A setup form that builds a command line for an executable, previews it, and stores it as a
' numbered SendTo value in one of two registry keys under HKEY_CURRENT_USER. The browse buttons
' and the load handler fill the public fields and mirror them into text boxes. Button8 and Button9
' read the text boxes back into the fields before formatting, so hand edits reach the fields only
' through them. The radio buttons pick the key, and NumericUpDown1 picks the slot number that
' every registry handler turns into the value name. Button1 launches the executable directly from
' the current field values.
Imports System.IO
Imports Microsoft.Win32

Public Class Form1
    ''' <summary>
    ''' Root of the drive this program runs from, such as "C:\"; the default paths set at load are
    ''' built on it.
    ''' </summary>
    Public ApplicationDrive As String
    Public Directory As String
    Public Application As String
    Public PostsPath As String
    Public Configuration As String
    Public InputFileName As String
    Public OutputPath As String
    Public OutputFileName As String
    Public Arguments As String
    ''' <summary>
    ''' Label text that Button8 puts at the start and again near the end of the SendTo entry; it
    ''' follows TextBox9 through TextBox9_TextChanged.
    ''' </summary>
    Public MenuText As String
    Public LaunchString As String
    Public SendToNumber As Integer
    Public CfgFileName As String
    Public CfgFileName0 As String
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Str gives a positive number a leading space, so Trim is needed: a value of 3 gives " 3",
        ' then the name "SendTo3".
        Dim KeyName = "SendTo" & Trim(Str(NumericUpDown1.Value))
        ApplicationDrive = Path.GetPathRoot(My.Application.Info.DirectoryPath)
        Application = ApplicationDrive & "program files (x86)\re-post\re-post.exe"
        TextBox1.Text = Application
        Configuration = ApplicationDrive & "program files (x86)\re-post\posts\Re-Post.cfg"
        TextBox2.Text = Configuration
        InputFileName = "&fn"
        TextBox3.Text = InputFileName
        OutputPath = ApplicationDrive & "rpout"
        TextBox4.Text = OutputPath
        OutputFileName = "%fn%.rp"
        TextBox5.Text = OutputFileName
        Arguments = "/exitcode /utility"
        TextBox6.Text = Arguments
        If RadioButton1.Checked = True Then
            ' GetValue returns Nothing when the key or the value is absent, and assigning Nothing
            ' leaves the box empty.
            TextBox7.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC10", KeyName, Nothing)
        Else
            TextBox7.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC11", KeyName, Nothing)
        End If
        TextBox8.Text = Nothing
        TextBox9.Text = Path.GetFileNameWithoutExtension(Configuration)
        If RadioButton1.Checked = True Then
            My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC10", KeyName, Nothing)
        Else
            My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC11", KeyName, Nothing)
        End If
    End Sub
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim myStream As Stream = Nothing
        Dim openFileDialog1 As New OpenFileDialog()
        If Application <> Nothing Then
            openFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(Application)
        End If
        openFileDialog1.Filter = "exe files (*.exe)|*.exe"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True
        ' The chosen path is stored before the file is opened, so a file that cannot be read is
        ' still kept; the stream is opened and closed only to report read errors.
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Application = openFileDialog1.FileName
            Try
                myStream = openFileDialog1.OpenFile()
            Catch ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
            Finally
                If myStream IsNot Nothing Then
                    myStream.Close()
                End If
            End Try
        End If
        ' Runs even after Cancel, so the box always shows the current field value.
        TextBox1.Text = Application
    End Sub
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim myStream As Stream = Nothing
        Dim openFileDialog1 As New OpenFileDialog()
        ' The dialog starts in the posts folder next to the selected executable, which is where
        ' Button8 and Button9 later strip the configuration path from.
        Directory = System.IO.Path.GetDirectoryName(Application)
        openFileDialog1.InitialDirectory = Directory & "\posts"
        openFileDialog1.Filter = "cfg files (*.cfg)|*.cfg"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            Configuration = openFileDialog1.FileName
            Try
                myStream = openFileDialog1.OpenFile()
            Catch ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
            Finally
                If myStream IsNot Nothing Then
                    myStream.Close()
                End If
            End Try
        End If
        TextBox2.Text = Configuration
        CfgFileName0 = Path.GetFileNameWithoutExtension(Configuration)
        ' Setting TextBox9 on the next line raises TextBox9_TextChanged, so MenuText ends up as
        ' the new configuration's base name, not the text captured here.
        MenuText = TextBox9.Text
        TextBox9.Text = CfgFileName0
    End Sub
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Dim myStream As Stream = Nothing
        Dim openFileDialog1 As New OpenFileDialog()
        ' Unlike the other pickers, the start folder is fixed rather than derived from a field.
        openFileDialog1.InitialDirectory = "c:\"
        openFileDialog1.Filter = "all files (*.*)|*.*"
        openFileDialog1.FilterIndex = 2
        openFileDialog1.RestoreDirectory = True
        If openFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            InputFileName = openFileDialog1.FileName
            Try
                myStream = openFileDialog1.OpenFile()
            Catch ex As Exception
                MessageBox.Show("Cannot read file from disk. Original error: " & ex.Message)
            Finally
                If myStream IsNot Nothing Then
                    myStream.Close()
                End If
            End Try
        End If
        TextBox3.Text = InputFileName
    End Sub
    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        Dim FolderBrowserDialog1 As New FolderBrowserDialog()
        'select a folder makes a new folder button available
        FolderBrowserDialog1.ShowNewFolderButton = True
        If FolderBrowserDialog1.ShowDialog() = _
        Windows.Forms.DialogResult.OK Then
            OutputPath = FolderBrowserDialog1.SelectedPath
        End If
        TextBox4.Text = OutputPath
    End Sub
    ''' <summary>
    ''' KeyName is built from the new value before Maximum is changed; if lowering Maximum clamps
    ''' Value, ValueChanged fires again and rereads with the clamped slot.
    ''' </summary>
    Private Sub NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles NumericUpDown1.ValueChanged
        Dim KeyName = "SendTo" & Trim(Str(NumericUpDown1.Value))
        If RadioButton1.Checked = True Then
            NumericUpDown1.Maximum = 9
        End If
        If RadioButton2.Checked = True Then
            NumericUpDown1.Maximum = 24
        End If
        If RadioButton1.Checked = True Then
            TextBox7.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC10", KeyName, Nothing)
        Else
            TextBox7.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC11", KeyName, Nothing)
        End If
    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Adds a separator on each click and reads only the fields, so text edited by hand is used
        ' only after Button8 or Button9 has copied it in.
        If OutputPath <> Nothing Then
            OutputPath = OutputPath & "\"
        End If
        ' Argument order is the input file, then "/" and the configuration, then "/" and the
        ' output path joined to the output file name, then the extra switches.
        Process.Start(Application, InputFileName & " /" & Configuration & " /" & OutputPath & OutputFileName & " " & Arguments)
    End Sub
    Private Sub TextBox9_TextChanged(sender As Object, e As EventArgs) Handles TextBox9.TextChanged
        MenuText = TextBox9.Text
    End Sub
    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        ' The slot value is written as the raw text of TextBox7, normally the entry Button8 built
        ' or the one loaded from the registry.
        Dim KeyName = "SendTo" & Trim(Str(NumericUpDown1.Value))
        If RadioButton1.Checked = True Then
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC10", KeyName, TextBox7.Text)
        Else
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC11", KeyName, TextBox7.Text)
        End If
        ' Both flags are written as Integer 1 or 0 into the same key the radio buttons chose for
        ' the SendTo value, so the three writes always land in one key.
        If CheckBox1.Checked = True Then
            If RadioButton1.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC10", "LocalMenu", 1)
            End If
            If RadioButton1.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC11", "LocalMenu", 1)
            End If
        Else
            If RadioButton1.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC10", "LocalMenu", 0)
            End If
            If RadioButton1.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC11", "LocalMenu", 0)
            End If
        End If
        If CheckBox2.Checked = True Then
            If RadioButton1.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC10", "SingleInstanceSw", 1)
            End If
            If RadioButton1.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC11", "SingleInstanceSw", 1)
            End If
        Else
            If RadioButton1.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC10", "SingleInstanceSw", 0)
            End If
            If RadioButton1.Checked = False Then
                My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\editNC11", "SingleInstanceSw", 0)
            End If
        End If
    End Sub
    Private Sub Button7_Click(sender As Object, e As EventArgs) Handles Button7.Click
        Dim KeyName = "SendTo" & Trim(Str(NumericUpDown1.Value))
        Dim regKeyAppRoot As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("software\editNC10", True)
        Dim msgboxresults As DialogResult = MessageBox.Show("delete registry entry?", "Delete Registry Entry", MessageBoxButtons.OKCancel, MessageBoxIcon.Information)
        If regKeyAppRoot IsNot Nothing Then
            regKeyAppRoot.Close()
        End If
        If RadioButton1.Checked = True Then
            regKeyAppRoot = My.Computer.Registry.CurrentUser.OpenSubKey("software\editNC10", True)
            ' Reading through GetValue tests whether the slot value exists without relying on
            ' regKeyAppRoot, which is Nothing when the key itself is missing.
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC10", KeyName, Nothing) Is Nothing Then
                MsgBox("SendTo Value does not exist.")
                msgboxresults = System.Windows.Forms.DialogResult.None
            End If
        Else
            regKeyAppRoot = My.Computer.Registry.CurrentUser.OpenSubKey("software\editNC11", True)
            If My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC11", KeyName, Nothing) Is Nothing Then
                MsgBox("SendTo Value does not exist.")
                msgboxresults = System.Windows.Forms.DialogResult.None
            End If
        End If
        ' None marks a missing value. The value is deleted only after OK and only when it exists.
        ' That check also keeps DeleteValue from running when OpenSubKey found no key and returned
        ' Nothing.
        If msgboxresults = System.Windows.Forms.DialogResult.OK Then
            regKeyAppRoot.DeleteValue(KeyName)
            TextBox7.Text = ""
        End If
        If regKeyAppRoot IsNot Nothing Then
            regKeyAppRoot.Close()
        End If
    End Sub
    Private Sub TextBox8_TextChanged(sender As Object, e As EventArgs) Handles TextBox8.TextChanged
    End Sub
    ''' <summary>
    ''' Shows a fixed about message and changes no state.
    ''' </summary>
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        MessageBox.Show("Re-Post editNC Setup Utility" & vbCrLf & vbCrLf &
                        "JalleTec LLC" & vbCrLf &
                        "PO Box 100" & vbCrLf &
                        "Sampletown, ST 00000" & vbCrLf &
                        "Ph(555)555-0100" & vbCrLf & vbCrLf &
                        "sales@vendor.example " & vbCrLf &
                        "www.vendor.example" & vbCrLf & vbCrLf &
                        "Re-Post™ is a product of JalleTec LLC (www.vendor.example)" & vbCrLf &
                        "(C)opyright 2003-2016 JalleTec LLC. All Rights Reserved" & vbCrLf,
                        "Re-Post The NC Translator", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        Application = TextBox1.Text
        InputFileName = TextBox3.Text
        Configuration = TextBox2.Text
        ' With the default executable on drive C this gives "C:\program files
        ' (x86)\re-post\posts\", and a configuration inside that folder is reduced to its file
        ' name, such as "Re-Post.cfg".
        PostsPath = System.IO.Path.GetDirectoryName(Application) & "\posts\"
        If InStr(Configuration, PostsPath) > 0 Then
            Configuration = Replace(Configuration, PostsPath, "")
        End If
        OutputPath = TextBox4.Text
        OutputFileName = TextBox5.Text
        Arguments = TextBox6.Text
        If OutputPath <> Nothing Then
            OutputPath = OutputPath & "\"
        End If
        ' Collapses every doubled backslash after the first character, not only the one just added,
        ' so a folder typed with a trailing "\" still ends with a single separator and a network
        ' share keeps its leading "\\".
        If InStr(OutputPath, "\\") > 0 Then
            ' Example: a typed "C:\out\" becomes "C:\out\\"; Left keeps "C", Replace from position
            ' 2 turns ":\out\\" into ":\out\", giving "C:\out\".
            OutputPath = Strings.Left(OutputPath, 1) & Replace(OutputPath, "\\", "\", 2)
        End If
        ' A doubled quote in a VB literal is one quote, so the three literals add three, two and
        ' one quote characters. With the defaults and MenuText "Re-Post" the result is
        ' Re-Post,"""C:\program files (x86)\re-post\re-post.exe"" &fn /Re-Post.cfg
        ' /C:\rpout\%fn%.rp /exitcode /utility",Re-Post,T.
        TextBox7.Text = MenuText & "," & """""""" & Application & """""" & " " & InputFileName &
        " " & "/" & Configuration & " " & "/" & OutputPath & OutputFileName & " " & Arguments & """" & "," &
        MenuText & "," & "T"
        Return
    End Sub
    ''' <summary>
    ''' Same field refresh and path normalisation as Button8, but it writes a plain unquoted command
    ''' line to TextBox8 for preview and leaves TextBox7 and MenuText alone.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Application = TextBox1.Text
        InputFileName = TextBox3.Text
        Configuration = TextBox2.Text
        PostsPath = System.IO.Path.GetDirectoryName(Application) & "\posts\"
        If InStr(Configuration, PostsPath) > 0 Then
            Configuration = Replace(Configuration, PostsPath, "")
        End If
        OutputPath = TextBox4.Text
        OutputFileName = TextBox5.Text
        Arguments = TextBox6.Text
        If OutputPath <> Nothing Then
            OutputPath = OutputPath & "\"
        End If
        If InStr(OutputPath, "\\") > 0 Then
            OutputPath = Strings.Left(OutputPath, 1) & Replace(OutputPath, "\\", "\", 2)
        End If
        TextBox8.Text = Application & " " & InputFileName &
        " " & "/" & Configuration & " " & "/" & OutputPath & OutputFileName & " " & Arguments
        Return
    End Sub
    ''' <summary>
    ''' Also fires when RadioButton1 is cleared by checking RadioButton2, so switching in either
    ''' direction reloads TextBox7 from the newly selected key.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        Dim KeyName = "SendTo" & Trim(Str(NumericUpDown1.Value))
        If RadioButton1.Checked = True Then
            TextBox7.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC10", KeyName, Nothing)
        Else
            TextBox7.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC11", KeyName, Nothing)
        End If
    End Sub
    Private Sub RadioButton2_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton2.CheckedChanged
        ' Runs when the designer checks editNC11 and on every switch, so the slot's maximum follows
        ' the version at once.
        If RadioButton2.Checked = True Then
            NumericUpDown1.Maximum = 24
        Else
            NumericUpDown1.Maximum = 9
        End If
        ' KeyName is built after the new Maximum has taken effect. If editNC10 is chosen while the
        ' slot is above 9, the clamp to 9 raises ValueChanged, which does its own reload.
        Dim KeyName = "SendTo" & Trim(Str(NumericUpDown1.Value))
        If RadioButton1.Checked = True Then
            ' Only slot 0 reloads here; other slots are refreshed by RadioButton1_CheckedChanged,
            ' which fires on the same switch.
            If NumericUpDown1.Value = 0 Then
                TextBox7.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC10", KeyName, Nothing)
            End If
        Else
            If NumericUpDown1.Value = 0 Then
                TextBox7.Text = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\editNC11", KeyName, Nothing)
            End If
        End If
    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged

    End Sub

    Private Sub CheckBox2_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox2.CheckedChanged

    End Sub
End Class
