' Shows the real Form1, clicks its real buttons and reads each command that reached the cmd.exe
' stand-in in stubs/ (first on PATH) through the file that CMD_LOG names. Mono hands the command
' line to cmd.exe split into arguments, taking the quotes off: a path is quoted only if its two
' spaces in a row come through.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' The two spaces in a row in the folder name put them in every file path the tests build, so
    ''' each expected command can show whether the form quoted that path. The "N" format keeps the
    ''' folder unique per test instance.
    ''' </summary>
    Private ReadOnly Dir As String = Path.Combine(Path.GetTempPath(), "Dism  " & Guid.NewGuid().ToString("N"))
    ''' <summary>
    ''' The log sits inside Dir, so the recursive delete in Dispose removes it along with the chosen
    ''' files.
    ''' </summary>
    Private ReadOnly Log As String = Path.Combine(Dir, "cmd.log")
    Private ReadOnly Form As New Dism_.Form1()
    ' The answer that cancels a dialog or closes a message box.
    Private Const Cancel As String = Nothing

    ''' <summary>
    ''' CMD_LOG is set before any click, so each process the form starts later inherits it.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Dir)
        Environment.SetEnvironmentVariable("CMD_LOG", Log)
        Form.Show()
        ' DoEvents lets the freshly shown form handle its pending load and layout messages before
        ' a test reads control visibility.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' The form is disposed before the folder is deleted, because the deletion also removes the
    ''' log.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Dispose()
        Directory.Delete(Dir, True)
    End Sub

    Private Function Find(name As String) As Control
        ' Searches nested controls too, since buttons sit inside group boxes. Indexing (0) throws
        ' when no control has that name.
        Return Form.Controls.Find(name, True)(0)
    End Function

    Private Sub Click(name As String)
        CType(Find(name), Button).PerformClick()
        Application.DoEvents()
    End Sub

    Private Function Commands() As String()
        ' Nothing logged means nothing ran, so the missing file reads as an empty array.
        Return If(File.Exists(Log), File.ReadAllLines(Log), New String() {})
    End Function

    Private Function NewFile(name As String) As String
        Dim file As String = Path.Combine(Dir, name)
        ' Creates an empty file, so an open dialog has a real file to pick.
        IO.File.WriteAllText(file, "")
        Return file
    End Function

    ' Runs the action while a timer answers each modal window that it opens, in turn: a path is
    ' typed into the file dialog and confirmed, Cancel cancels the dialog or closes the message.
    Private Sub Answering(action As Action, ParamArray answers As String())
        Dim pending As New Queue(Of String)(answers)
        ' Remembering answered forms stops a later tick from answering a window that is still
        ' closing.
        Dim answered As New List(Of Form)
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog As Form = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Modal AndAlso f.Visible AndAlso Not answered.Contains(f))
                    ' With no window or no answers left, the tick does nothing and the timer waits
                    ' for the next tick.
                    If dialog Is Nothing OrElse pending.Count = 0 Then Return
                    answered.Add(dialog)
                    Dim answer As String = pending.Dequeue()
                    If answer Is Nothing Then
                        dialog.Close()
                    Else
                        ' Types the answer into the window's focused control, then presses its
                        ' accept button.
                        dialog.ActiveControl.Text = answer
                        dialog.AcceptButton.PerformClick()
                    End If
                End Sub
            ' The timer starts before the action because the action blocks inside the modal
            ' window. The ticks arrive through that window's message loop.
            timer.Start()
            action()
        End Using
        ' Any answers still queued mean fewer modal windows opened than expected.
        Assert.Empty(pending)
    End Sub

    <Theory>
    <InlineData("Button1", "/k Dism.exe /Online /Cleanup-Image /CheckHealth")>
    <InlineData("Button2", "/k Dism.exe /Online /Cleanup-Image /ScanHealth")>
    <InlineData("Button4", "/k Dism.exe /Online /Cleanup-Image /AnalyzeComponentStore")>
    <InlineData("Button9", "/k Sfc /ScanNow")>
    Public Sub OneClickJobsRunTheirCommand(button As String, command As String)
        Click(button)
        ' The second click shows the job runs again each time, not only once.
        Click(button)
        Assert.Equal({command, command}, Commands())
    End Sub

    <Fact>
    Public Sub RestoreHealthRunsFromTheChosenSource()
        Click("Button3")
        Assert.True(Find("GroupBox1").Visible)
        ' Button6 hides the source options and runs RestoreHealth with no source, keeping
        ' /LimitAccess.
        Click("Button6")
        Assert.False(Find("GroupBox1").Visible)
        Dim wim As String = NewFile("install.wim")
        Click("Button3")
        CType(Find("NumericUpDown1"), NumericUpDown).Value = 2
        Answering(Sub() Click("Button7"), wim)
        Dim esd As String = NewFile("install.esd")
        Click("Button3")
        ' NumericUpDown1 still holds 2 from the wim run. With CheckBox1 cleared, the esd command
        ' ends in ":2" with no /LimitAccess.
        CType(Find("CheckBox1"), CheckBox).Checked = False
        Answering(Sub() Click("Button8"), esd)
        Assert.Equal({"/k Dism.exe /Online /Cleanup-Image /RestoreHealth /LimitAccess",
                      "/k Dism.exe /Online /Cleanup-Image /RestoreHealth /source:wim:" & wim & ":2 /LimitAccess",
                      "/k Dism.exe /Online /Cleanup-Image /RestoreHealth /source:esd:" & esd & ":2"}, Commands())
    End Sub

    <Fact>
    Public Sub ComponentCleanupAddsResetBaseWhenChecked()
        Click("Button5")
        Assert.True(Find("GroupBox4").Visible)
        Assert.False(Find("CheckBox2").Enabled)
        Click("Button16")
        ' Checking CheckBox3 opens a message box, which Cancel closes. The next run then gains
        ' /ResetBase.
        Answering(Sub() CType(Find("CheckBox3"), CheckBox).Checked = True, Cancel)
        Click("Button16")
        Assert.Equal({"/k Dism.exe /Online /Cleanup-Image /StartComponentCleanup",
                      "/k Dism.exe /Online /Cleanup-Image /StartComponentCleanup /ResetBase"}, Commands())
    End Sub

    <Fact>
    Public Sub CabInstallAddsTheChosenPackage()
        Dim cab As String = NewFile("update.cab")
        Answering(Sub() Click("Button10"), cab)
        Assert.Equal({"/k Dism.exe /Online /Add-Package /PackagePath:" & cab}, Commands())
    End Sub

    <Fact>
    Public Sub Menu2AndMainMenuSwitchTheLayouts()
        ' Joins the visible names among these seven controls, in the listed order, for comparison
        ' as one string.
        Dim visible As Func(Of String) = Function() String.Join(" ", {"GroupBox2", "GroupBox3", "GroupBox5", "GroupBox6", "Button11", "Button14", "Button15"}.Where(Function(n) Find(n).Visible))
        Assert.Equal("GroupBox3 GroupBox5 Button11", visible())
        Click("Button11")
        Assert.Equal("GroupBox2 GroupBox6 Button15", visible())
        Click("Button15")
        Assert.Equal("GroupBox3 GroupBox5 Button11", visible())
    End Sub

    <Fact>
    Public Sub ImageInfoPicksTheCommandByExtension()
        Dim esd As String = NewFile("install.esd")
        Dim wim As String = NewFile("install.wim")
        Click("Button11")
        Answering(Sub() Click("Button12"), esd)
        ' The .esd file maps to Get-WimInfo /WimFile, and the .wim file maps to Get-ImageInfo
        ' /Imagefile.
        Answering(Sub() Click("Button12"), wim)
        Assert.Equal({"/k Dism.exe /Get-WimInfo /WimFile:" & esd,
                      "/k Dism.exe /Get-ImageInfo /Imagefile:" & wim}, Commands())
    End Sub

    <Fact>
    Public Sub EsdToWimExportsWithTheChosenIndex()
        Dim esd As String = NewFile("install.esd")
        ' The destination is not created first because the second dialog only names where the
        ' export goes.
        Dim wim As String = Path.Combine(Dir, "Install.wim")
        Click("Button11")
        ' Answers the open dialog with the esd file, then the save dialog with the wim path.
        Answering(Sub() Click("Button13"), esd, wim)
        Assert.True(Find("Button14").Visible)
        Assert.True(Find("GroupBox7").Visible)
        CType(Find("NumericUpDown2"), NumericUpDown).Value = 3
        Click("Button14")
        Assert.Equal({"/k Dism.exe /export-image /SourceImageFile:" & esd & " /SourceIndex:3 /DestinationImageFile:" & wim & " /Compress:Max /CheckIntegrity"}, Commands())
        ' After the export the main layout returns, and Button11 brings back Button12.
        Assert.True(Find("GroupBox3").Visible)
        Click("Button11")
        Assert.True(Find("Button12").Visible)
    End Sub

    <Fact>
    Public Sub ReservedStorageGetsEnablesAndDisables()
        Click("Button11")
        Click("Button17")
        Click("Button18")
        Click("Button19")
        Assert.Equal({"/k Dism.exe /Online /Get-ReservedStorageState",
                      "/k Dism.exe /Online /Set-ReservedStorageState /State:Enabled",
                      "/k Dism.exe /Online /Set-ReservedStorageState /State:Disabled"}, Commands())
    End Sub

    <Fact>
    Public Sub CancellingAFileDialogRunsNothing()
        Click("Button3")
        Answering(Sub() Click("Button7"), Cancel)
        Assert.False(Find("GroupBox1").Visible)
        Click("Button3")
        Answering(Sub() Click("Button8"), Cancel)
        Answering(Sub() Click("Button10"), Cancel)
        Click("Button11")
        Answering(Sub() Click("Button12"), Cancel)
        ' The open dialog gets a file but the save dialog is cancelled, so Button14 must stay
        ' hidden.
        Answering(Sub() Click("Button13"), NewFile("install.esd"), Cancel)
        Assert.False(Find("Button14").Visible)
        Assert.Empty(Commands())
    End Sub
End Class
