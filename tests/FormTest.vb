<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' Base of the tests: opens Form1 as the program does, answers the modal dialogs a click opens,
' and empties HKEY_CURRENT_USER\Software\editNC10 and editNC11 of their values for each test,
' then puts back what was there.
Public MustInherit Class FormTest
    Implements IDisposable

    Private Shared ReadOnly KeyNames As String() = {"Software\editNC10", "Software\editNC11"}
    Private ReadOnly Saved As New Dictionary(Of String, Dictionary(Of String, Object))
    Protected Form As RPEUtility.Form1

    Sub New()
        For Each name In KeyNames
            Dim key = My.Computer.Registry.CurrentUser.OpenSubKey(name, True)
            If key Is Nothing Then Continue For
            Saved(name) = key.GetValueNames().ToDictionary(Function(value) value, Function(value) key.GetValue(value))
            Clear(key)
            key.Close()
        Next
    End Sub

    ' Removes the key's values; its subkeys stay.
    Private Shared Sub Clear(key As Microsoft.Win32.RegistryKey)
        For Each value In key.GetValueNames()
            key.DeleteValue(value)
        Next
    End Sub

    Protected Function Open() As RPEUtility.Form1
        Form = New RPEUtility.Form1()
        Form.Show()
        Return Form
    End Function

    ' Clicks the button and answers in turn each modal dialog it opens: a Windows Forms timer
    ' ticks inside the dialog's own loop, where Application.OpenForms lists it. A dialog beyond
    ' the answers is closed, so no test can hang. Returns the dialogs in the order they opened.
    Protected Function Click(target As Object, ParamArray answers As Action(Of Form)()) As List(Of Form)
        Dim dialogs As New List(Of Form)
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each dialog In Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Form AndAlso Not dialogs.Contains(f)).ToList()
                    dialogs.Add(dialog)
                    Try
                        If dialogs.Count > answers.Length Then Throw New InvalidOperationException("Unexpected dialog: " & dialog.Text)
                        answers(dialogs.Count - 1)(dialog)
                    Catch ex As Exception
                        failure = If(failure, ex)
                        dialog.Close()
                    End Try
                Next
            End Sub
        timer.Start()
        Try
            target.PerformClick()
        Finally
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw failure
        Return dialogs
    End Function

    Protected Shared Function Press(text As String) As Action(Of Form)
        Return Sub(dialog) dialog.Controls.OfType(Of Button)().Single(Function(b) b.Text = text).PerformClick()
    End Function

    ' A file dialog takes the path in the empty plain ComboBox beside "File name:", then "Open".
    Protected Shared Function Pick(path As String) As Action(Of Form)
        Return Sub(dialog)
                   Descendants(dialog).Single(Function(c) c.GetType() Is GetType(ComboBox) AndAlso c.Text = "").Text = path
                   Press("Open")(dialog)
               End Sub
    End Function

    Private Shared Function Descendants(parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control)().SelectMany(Function(c) Descendants(c).Prepend(c))
    End Function

    ' The text a message box shows, kept by Mono's MessageBoxForm in a private field.
    Protected Shared Function Message(dialog As Form) As String
        Return dialog.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dialog)
    End Function

    Protected Shared Function Stored(version As String, name As String) As Object
        Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\" & version, name, Nothing)
    End Function

    Protected Shared Sub Store(version As String, name As String, value As Object)
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\" & version, name, value)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Form IsNot Nothing Then Form.Dispose()
        For Each name In KeyNames
            If Not Saved.ContainsKey(name) Then
                My.Computer.Registry.CurrentUser.DeleteSubKeyTree(name, False)
                Continue For
            End If
            Dim key = My.Computer.Registry.CurrentUser.CreateSubKey(name)
            Clear(key)
            For Each value In Saved(name)
                key.SetValue(value.Key, value.Value)
            Next
            key.Close()
        Next
    End Sub
End Class
