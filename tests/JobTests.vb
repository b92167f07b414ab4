' One test a job that runs without a dialog, through Form1 as the program opens it.
Public Class JobTests
    Inherits FormTest

    <Fact>
    Sub OpensWithItsDefaultsAndTheStoredEntryOfEditNC11()
        ' Opening shows the editNC11 SendTo0 value, so editNC11 and slot 0 are the selections at
        ' start.
        Store("editNC11", "SendTo0", "Mill,entry")
        Open()
        Assert.EndsWith("re-post.exe", Form.TextBox1.Text)
        Assert.EndsWith(".cfg", Form.TextBox2.Text)
        Assert.Equal("&fn", Form.TextBox3.Text)
        Assert.EndsWith("rpout", Form.TextBox4.Text)
        Assert.Equal("%fn%.rp", Form.TextBox5.Text)
        Assert.Equal("/exitcode /utility", Form.TextBox6.Text)
        ' The default menu name is the configuration's file name without its extension, with no
        ' folder part left in it.
        Assert.Equal(IO.Path.GetFileNameWithoutExtension(Form.TextBox2.Text), Form.TextBox9.Text)
        Assert.DoesNotContain("\", Form.TextBox9.Text)
        Assert.Equal("Mill,entry", Form.TextBox7.Text)
    End Sub

    ''' <summary>
    ''' Type fills the translator, configuration, output folder and menu name, while TextBox3,
    ''' TextBox5 and TextBox6 keep their defaults "&amp;fn", "%fn%.rp" and "/exitcode /utility".
    ''' </summary>
    Private Sub Type(folder As String)
        Open()
        Form.TextBox1.Text = "C:\app\tool.exe"
        Form.TextBox2.Text = "C:\cfg\mill.cfg"
        Form.TextBox4.Text = folder
        Form.TextBox9.Text = "Mill"
    End Sub

    ''' <summary>
    ''' A non-empty folder gets a trailing backslash when it lacks one, so "C:\rpout" and
    ''' "C:\rpout\" both give "/C:\rpout\%fn%.rp". An empty folder stays empty and gives "/%fn%.rp".
    ''' </summary>
    <Theory>
    <InlineData("C:\rpout", "C:\rpout\")>
    <InlineData("C:\rpout\", "C:\rpout\")>
    <InlineData("", "")>
    <InlineData("\\server\share\out", "\\server\share\out\")>
    Sub RefreshBuildsTheEntryAndTheLaunchString(folder As String, separated As String)
        Type(folder)
        Form.Button8.PerformClick()
        ' The entry is the menu name, then the launch string in quotes with the translator path in
        ' doubled quotes inside them, then the menu name again and T.
        Assert.Equal("Mill,""""""C:\app\tool.exe"""" &fn /C:\cfg\mill.cfg /" & separated & "%fn%.rp /exitcode /utility"",Mill,T", Form.TextBox7.Text)
        Form.Button9.PerformClick()
        ' Button9 builds the same launch string without any quoting.
        Assert.Equal("C:\app\tool.exe &fn /C:\cfg\mill.cfg /" & separated & "%fn%.rp /exitcode /utility", Form.TextBox8.Text)
    End Sub

    <Fact>
    Sub RefreshWritesAConfigurationInTheTranslatorsPostsFolderByNameAlone()
        ' A configuration under the translator's posts folder is written by its file name alone,
        ' even with the mixed separators used here.
        Type("C:\rpout")
        Form.TextBox1.Text = "/opt/app/tool.exe"
        Form.TextBox2.Text = "/opt/app\posts\mill.cfg"
        Form.Button8.PerformClick()
        Form.Button9.PerformClick()
        Assert.Contains(" /mill.cfg ", Form.TextBox7.Text)
        Assert.Contains(" /mill.cfg ", Form.TextBox8.Text)
    End Sub

    <Fact>
    Sub TestLaunchRunStartsTheTranslatorWithTheLaunchStringsArguments()
        ' The Translator stub beside the test assembly writes each argument it receives as one
        ' line of arguments.txt, and the old file is deleted first so stale lines can't pass the
        ' test.
        Dim translator = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Translator.exe")
        Dim recorded = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "arguments.txt")
        Dim folder = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "rpe-launch")).FullName
        IO.File.WriteAllText(IO.Path.Combine(folder, "mill.cfg"), "")
        IO.File.WriteAllText(IO.Path.Combine(folder, "part.nc"), "")
        IO.File.Delete(recorded)
        Open()
        Form.TextBox1.Text = translator
        Form.TextBox2.Text = IO.Path.Combine(folder, "mill.cfg")
        Form.TextBox3.Text = IO.Path.Combine(folder, "part.nc")
        Form.TextBox4.Text = folder
        ' Button9 fills TextBox8, then Button1 starts the translator as a separate process, so the
        ' test has to poll for its output.
        Form.Button9.PerformClick()
        Form.Button1.PerformClick()
        Dim waited = Stopwatch.StartNew()
        ' Polling every 100 ms for up to 30 seconds, the test waits until five lines are recorded:
        ' the input path, the configuration, the output pattern, /exitcode and /utility.
        While Not (IO.File.Exists(recorded) AndAlso IO.File.ReadAllLines(recorded).Length = 5) AndAlso waited.Elapsed.TotalSeconds < 30
            Threading.Thread.Sleep(100)
        End While
        ' The translator path, a space and the recorded arguments joined by spaces must rebuild
        ' TextBox8 exactly.
        Assert.Equal(Form.TextBox8.Text, translator & " " & String.Join(" ", IO.File.ReadAllLines(recorded)))
    End Sub

    <Theory>
    <InlineData(True, True)>
    <InlineData(False, False)>
    Sub WriteRegStoresTheEntryAndOptionsUnderTheChosenVersion(editNC10 As Boolean, showMenu As Boolean)
        ' RadioButton1 selects editNC10; otherwise editNC11 stays selected as it is at start.
        Dim version = If(editNC10, "editNC10", "editNC11")
        Open()
        If editNC10 Then Form.RadioButton1.Checked = True
        Form.NumericUpDown1.Value = 3
        Form.CheckBox1.Checked = showMenu
        Form.CheckBox2.Checked = Not showMenu
        Form.TextBox7.Text = "Mill,entry"
        ' Button6 writes TextBox7 to SendTo followed by the slot number, and writes the two boxes
        ' as LocalMenu and SingleInstanceSw with the integers 1 or 0.
        Form.Button6.PerformClick()
        Assert.Equal("Mill,entry", Stored(version, "SendTo3"))
        Assert.Equal(If(showMenu, 1, 0), Stored(version, "LocalMenu"))
        Assert.Equal(If(showMenu, 0, 1), Stored(version, "SingleInstanceSw"))
        ' The other version's key must stay without the value.
        Assert.Null(Stored(If(editNC10, "editNC11", "editNC10"), "SendTo3"))
    End Sub

    <Fact>
    Sub TheSlotAndTheVersionShowTheirStoredEntryAndMaximum()
        Store("editNC10", "SendTo5", "Ten,five")
        Store("editNC11", "SendTo12", "Eleven,twelve")
        Open()
        Form.NumericUpDown1.Value = 1
        ' editNC11 allows slots up to 24, while editNC10 allows up to 9.
        Assert.Equal(24D, Form.NumericUpDown1.Maximum)
        Form.NumericUpDown1.Value = 12
        Assert.Equal("Eleven,twelve", Form.TextBox7.Text)
        Form.RadioButton1.Checked = True
        ' Changing the version or the slot reloads TextBox7 from the selected key, and it shows an
        ' empty string when nothing is stored there.
        Assert.Equal("", Form.TextBox7.Text)
        Form.NumericUpDown1.Value = 5
        Assert.Equal(9D, Form.NumericUpDown1.Maximum)
        Assert.Equal("Ten,five", Form.TextBox7.Text)
        Form.RadioButton2.Checked = True
        ' editNC11 holds only SendTo12, so slot 5 shows nothing.
        Assert.Equal("", Form.TextBox7.Text)
    End Sub
End Class
