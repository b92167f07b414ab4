' One test a job that opens a modal dialog; each answers the dialog itself.
Public Class DialogTests
    Inherits FormTest

    ''' <summary>
    ''' Made creates an empty file in a shared rpe-pick temp folder and returns its full path, so
    ''' each file dialog is given a file that exists; CreateDirectory returns the folder when it is
    ''' already there, and WriteAllText empties any earlier file.
    ''' </summary>
    Private Shared Function Made(name As String) As String
        Dim file = IO.Path.Combine(IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "rpe-pick")).FullName, name)
        IO.File.WriteAllText(file, "")
        Return file
    End Function

    <Fact>
    Sub TheTranslatorsBrowseButtonPicksTheProgram()
        Dim translator = Made("tool.exe")
        Open()
        ' Pick types the path into the dialog's file-name box and presses Open, and the form shows
        ' the chosen path in TextBox1.
        Click(Form.Button2, Pick(translator))
        Assert.Equal(translator, Form.TextBox1.Text)
    End Sub

    <Fact>
    Sub TheConfigurationsBrowseButtonPicksTheFileAndNamesTheMenuAfterIt()
        Dim configuration = Made("mill.cfg")
        Open()
        Click(Form.Button3, Pick(configuration))
        Assert.Equal(configuration, Form.TextBox2.Text)
        ' TextBox9 takes the configuration's file name without its folder or extension, so
        ' "mill.cfg" becomes "mill".
        Assert.Equal("mill", Form.TextBox9.Text)
    End Sub

    <Fact>
    Sub TheInputsBrowseButtonPicksTheFile()
        Dim input = Made("part.nc")
        Open()
        Click(Form.Button4, Pick(input))
        Assert.Equal(input, Form.TextBox3.Text)
    End Sub

    ' Mono's folder dialog selects a folder under its Desktop root through its tree's SelectedPath.
    <Fact>
    Sub TheOutputsBrowseButtonPicksAFolderAndCancelKeepsIt()
        Dim home = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        Open()
        Click(Form.Button5, Sub(dialog)
                                ' CObj makes the SelectedPath assignment late-bound, so it
                                ' resolves on the tree's runtime type.
                                CObj(dialog.Controls.OfType(Of TreeView)().Single()).SelectedPath = home
                                Press("OK")(dialog)
                            End Sub)
        Assert.Equal(home, Form.TextBox4.Text)
        ' Cancel must leave the earlier choice in place, so TextBox4 still holds the home folder.
        Click(Form.Button5, Press("Cancel"))
        Assert.Equal(home, Form.TextBox4.Text)
    End Sub

    <Fact>
    Sub DeleteRegDeletesTheStoredEntryOnlyAfterOk()
        Store("editNC11", "SendTo0", "Mill,entry")
        Open()
        ' The first dialog asks for confirmation, and Cancel leaves both the stored value and
        ' TextBox7 unchanged.
        Click(Form.Button7, Press("Cancel"))
        Assert.Equal("Mill,entry", Stored("editNC11", "SendTo0"))
        Assert.Equal("Mill,entry", Form.TextBox7.Text)
        ' After OK, Stored returns Nothing for the deleted value and TextBox7 empties.
        Click(Form.Button7, Press("OK"))
        Assert.Null(Stored("editNC11", "SendTo0"))
        Assert.Equal("", Form.TextBox7.Text)
    End Sub

    <Fact>
    Sub DeleteRegOnASlotWithNoValueSaysSoAndDeletesNothing()
        Store("editNC10", "SendTo0", "Ten,zero")
        Store("editNC11", "SendTo1", "Eleven,one")
        Open()
        ' The form opens on editNC11 slot 0, which holds nothing here, so OK on the confirmation
        ' leads to a second message box, and neither stored value is deleted.
        Dim dialogs = Click(Form.Button7, Press("OK"), Press("OK"))
        Assert.Equal("SendTo Value does not exist.", Message(dialogs(1)))
        Assert.Equal("Ten,zero", Stored("editNC10", "SendTo0"))
        Assert.Equal("Eleven,one", Stored("editNC11", "SendTo1"))
    End Sub

    <Fact>
    Sub AboutShowsTheProgramAndItsMaker()
        Open()
        Dim dialogs = Click(Form.ToolStripMenuItem1, Press("OK"))
        ' Only the start of the message text is checked.
        Assert.StartsWith("Re-Post editNC Setup Utility", Message(dialogs.Single()))
    End Sub
End Class
